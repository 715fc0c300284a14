' Drives a Windows Media Player control from a Windows Forms window and records timing marks
' against a lyrics text. openAudio loads a file and stores its length in milliseconds in
' audioDuration, then calls initPlayer, which sizes the seek trackbar from that value, so a file
' must be loaded before any seeking works. Every transport action has a pair of buttons (suffix a
' and b) that the toggle helpers keep in the same enabled state. Play, pause and stop also switch
' tmrAudio, whose ticks copy the player position into the trackbar and labels and stop playback at
' the end. When sync mode is off, each mouse-up in the lyrics box adds a row to lvwSyncView, and
' fnSaveSync writes the audio path, the lyrics path and one time|position|type line per entry in
' lvwStorage to a file the user picks.
Imports Microsoft.MediaPlayer.Interop
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.IO.File
Imports System.Text
Imports C1.Win.C1Input
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ScrollBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab


Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports System.ComponentModel


' ***************************************************
' * File:        WASP.Player.vb
' * Description: Main form for WASP software.
' ***************************************************

Partial Public Class WASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu route to the same loader the btnOpena button uses.
    ''' </summary>
    Private Sub mnuOpenAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenAudio.Click
        openAudio()
    End Sub

    Private Sub mnuSaveSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveSync.Click
        fnSaveSync()
    End Sub

    ''' <summary>
    ''' Builds the whole file text in memory first and only then asks for a destination, so a
    ''' cancelled dialog writes nothing and discards what was built.
    ''' </summary>
    Private Function fnSaveSync() As Boolean

        ' The padding below treats the last entry of lvwStorage as the widest time value, so the
        ' entries must already be in ascending time order when the loop runs.
        sortByTime()

        Dim result As DialogResult


        Dim content As New StringBuilder

        Dim pos As Integer
        Dim lvwpos As Integer


        sbrStatus.Text = "Creating WASP file..."
        Try


            ' Header line: audio path, lyrics path and the fixed tag AudioWASP, separated by
            ' pipes, followed by one line per sync entry.
            content.Append("" + txtAudioFile.Text + "|" + txtLyricsFileName.Text + "|" + "AudioWASP" + vbNewLine)
            Dim lead_zeroes As String
            Dim lead_zeroes_pos As String
            ' Fills lvwStorage, whose lvwTime, lvwPosition and lvwType fields are read by the
            ' loop; with no entries the loop does not run and only the header is saved.
            populateLvwCollection()

            For pos = 0 To lvwStorage.Count - 1

                ' Status-bar spinner; when pos Mod 5 is 0 the previous text is left unchanged, so
                ' the frame cycles through four characters and one repeat.
                Select Case pos Mod 5
                    Case 1 : sbrStatus.Text = "Creating WASP file...  -"
                    Case 2 : sbrStatus.Text = "Creating WASP file...  \"
                    Case 3 : sbrStatus.Text = "Creating WASP file...  |"
                    Case 4 : sbrStatus.Text = "Creating WASP file...  /"
                End Select

                lead_zeroes = ""
                lead_zeroes_pos = ""

                ' Adds one zero for each digit the last entry's time has beyond this entry's. With
                ' a last time of 125000 (6 digits) and a current time of 3400 (4 digits), the loop
                ' runs from 6 down to 5, giving "003400"; a value at least as long as the last one
                ' gets no zeros.
                For lvwpos = lvwStorage(lvwStorage.Count - 1).lvwTime.ToString().Length To lvwStorage(pos).lvwTime.ToString().Length + 1 Step -1
                    lead_zeroes = lead_zeroes + "0"
                Next
                ' The position column is padded the same way, but its width comes from the last
                ' entry's position, which need not be the largest, so a longer position simply
                ' gets no zeros.
                For lvwpos = lvwStorage(lvwStorage.Count - 1).lvwPosition.ToString().Length To lvwStorage(pos).lvwPosition.ToString().Length + 1 Step -1
                    lead_zeroes_pos = lead_zeroes_pos + "0"
                Next
                ' Each line has the form time|position|type, for example 003400|0057|Text.
                content.Append("" + lead_zeroes + "" + lvwStorage(pos).lvwTime.ToString + "|" + lead_zeroes_pos + "" + lvwStorage(pos).lvwPosition.ToString + "|" + lvwStorage(pos).lvwType.ToString + vbNewLine)
            Next

        Catch ex As Exception

            ' Any exception while building shows this message, and execution still continues to
            ' the folder check and the save dialog with whatever content was built so far.
            MsgBox("You need to have something to save.")
        End Try

        sbrStatus.Text = "Ready"

        ' The AudioWASP folder under the program's startup path is created, if missing, before the
        ' dialog is shown.
        If Not Directory.Exists(System.Windows.Forms.Application.StartupPath + "\" + "AudioWASP") Then
            Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath + "\" + "AudioWASP")
        End If


        Try

            result = dlgSaveSync.ShowDialog()

            If result = DialogResult.Cancel Then Exit Function

            Dim filename As String = dlgSaveSync.FileName

            ' StreamWriter with only a path replaces an existing file. WriteLine adds a newline
            ' after content that already ends in vbNewLine, so the file ends with an empty line.
            Dim sync_file As New StreamWriter(filename)
            sync_file.WriteLine(content.ToString)
            sync_file.Flush()
            sync_file.Close()
            ' The window title shows the path of the last saved file.
            Me.Text = filename


        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The dialog's result is not checked; File.Exists on FileName alone decides whether anything
    ''' is loaded.
    ''' </summary>
    Private Sub openAudio()

        Try
            dlgOpenAudio.ShowDialog()
            If File.Exists(dlgOpenAudio.FileName) Then

                ' autoStart is turned off first so that assigning the URL loads the media without
                ' starting playback.
                wmpPlayer.settings.autoStart = False
                wmpPlayer.URL = dlgOpenAudio.FileName
                wmpPlayer.newMedia(wmpPlayer.URL.ToString)

                ' Spins on the UI thread until the control reports wmppsReady; none of the
                ' duration or setup code below runs before that state is reached.
                Do Until wmpPlayer.playState = WMPPlayState.wmppsReady
                Loop

                Dim wmpTempMedia As Microsoft.MediaPlayer.Interop.IWMPMedia

                ' A fresh media object is made current so that duration and durationString are
                ' read from the loaded file.
                wmpTempMedia = wmpPlayer.newMedia(dlgOpenAudio.FileName)
                wmpPlayer.currentMedia = wmpTempMedia

                ' The duration arrives in seconds and is kept in milliseconds. For example, 185.4
                ' s becomes 185400, which is the unit the seek trackbar and the sync-row padding
                ' use.
                audioDuration = wmpPlayer.currentMedia.duration * 1000d

                lblAudioDuration2.Text = wmpPlayer.currentMedia.durationString
                ' initPlayer must follow the audioDuration assignment, because it sets the
                ' trackbar's Maximum and step sizes from that value.
                initPlayer()
                txtAudioFile.Text = dlgOpenAudio.FileName

            End If
        Catch ex As Exception
            ' Any exception during loading ends in this one generic message, and the path box
            ' keeps its previous value.
            MsgBox("Ooops. Houston, we've got a problem." + vbNewLine + vbNewLine + vbTab + "Please email us through our support page," + vbNewLine + vbTab + "and let us know what sort of monkey business in going on" + vbNewLine + vbTab + "so that we can get the monkeys out of the system." + "" + vbCrLf + vbCrLf + "Thanks.")

        End Try
    End Sub

    Private Sub mutePlayer()
        ' Toggles mute and marks the muted state by darkening the button, so the button colour
        ' always follows the player setting.
        wmpPlayer.settings.mute = Not (wmpPlayer.settings.mute)
        If wmpPlayer.settings.mute Then
            btnMutea.BackColor = System.Drawing.SystemColors.ControlDark
        Else
            btnMutea.BackColor = System.Drawing.SystemColors.Control
        End If
    End Sub

    Private Sub initPlayer()
        ' Any exception inside this block silently skips the rest of the setup, leaving later
        ' settings and the trackbar sizes as they were.
        Try
            Dim i As Integer

            wmpPlayer.settings.autoStart = False


            'If volume is immediately set after loading a wav file,
            '   then the volume changes, so wait a short moment first.


            For i = 1 To 1000

            Next
            ' The volume comes from the current slider, so a newly loaded file keeps the user's
            ' last volume rather than a fixed default.
            wmpPlayer.settings.volume = trkVolumea.Value
            ' The player rate goes back to normal speed here, but trkRatea and lblRate are not
            ' updated to match.
            wmpPlayer.settings.rate = 1
            wmpPlayer.settings.mute = False
            btnMutea.BackColor = System.Drawing.SystemColors.Control
            wmpPlayer.settings.balance = 0
            enableTransport()
            ' Maximum equals the length in milliseconds, so a trackbar value maps one to one onto
            ' a playback position in milliseconds.
            trkAudioPosition.Maximum = audioDuration
            ' SmallChange is duration / audioSeekInterval, while LargeChange and TickFrequency are
            ' duration / (audioSeekInterval / 10), that is ten times larger. For example, with
            ' 200000 ms and an interval of 100, these give 2000 and 20000, rounded to Integer on
            ' assignment.
            trkAudioPosition.SmallChange = (audioDuration / audioSeekInterval)
            trkAudioPosition.LargeChange = audioDuration / (audioSeekInterval / 10)
            trkAudioPosition.TickFrequency = audioDuration / (audioSeekInterval / 10)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Disables every transport control, including mute, leaving both members of each a/b pair off.
    ''' </summary>
    Private Sub initTransport()
        Try

            btnStopa.Enabled = False
            btnStopb.Enabled = False

            btnPausea.Enabled = False
            btnPauseb.Enabled = False

            btnPlaya.Enabled = False
            btnPlayb.Enabled = False


            btnFastReviewa.Enabled = False
            btnFastReviewb.Enabled = False

            btnFastCuea.Enabled = False
            btnFastCueb.Enabled = False


            btnStarta.Enabled = False
            btnStartb.Enabled = False

            btnEnda.Enabled = False
            btnEndb.Enabled = False


            btnMinus2b.Enabled = False
            btnMinus5b.Enabled = False
            btnMinus10b.Enabled = False

            btnPlus2b.Enabled = False
            btnPlus5b.Enabled = False
            btnPlus10b.Enabled = False

            btnMutea.Enabled = False

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' State right after a file is loaded: playing, seeking and skipping are possible, while stop
    ''' and pause stay disabled until playPlayer turns them on.
    ''' </summary>
    Private Sub enableTransport()
        Try

            btnStopa.Enabled = False
            btnStopb.Enabled = False

            btnPausea.Enabled = False
            btnPauseb.Enabled = False

            btnPlaya.Enabled = True
            btnPlayb.Enabled = True


            btnFastReviewa.Enabled = True
            btnFastReviewb.Enabled = True

            btnFastCuea.Enabled = True
            btnFastCueb.Enabled = True


            btnStarta.Enabled = True
            btnStartb.Enabled = True

            btnEnda.Enabled = True
            btnEndb.Enabled = True


            btnMinus2b.Enabled = True
            btnMinus5b.Enabled = True
            btnMinus10b.Enabled = True

            btnPlus2b.Enabled = True
            btnPlus5b.Enabled = True
            btnPlus10b.Enabled = True

            btnMutea.Enabled = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each toggle helper sets the a button and copies its state to the b button, so the two copies
    ''' of a control never disagree.
    ''' </summary>
    Private Sub toggleStopButtonOn()

        Try
            btnStopa.Enabled = True
            btnStopb.Enabled = btnStopa.Enabled

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stop off; used when playback has already stopped.
    ''' </summary>
    Private Sub toggleStopButtonOff()

        Try
            btnStopa.Enabled = False
            btnStopb.Enabled = btnStopa.Enabled

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pause on; used once playback is running.
    ''' </summary>
    Private Sub togglePauseButtonOn()

        Try
            btnPausea.Enabled = True
            btnPauseb.Enabled = btnPausea.Enabled

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pause off; used when stopped or already paused.
    ''' </summary>
    Private Sub togglePauseButtonOff()

        Try
            btnPausea.Enabled = False
            btnPauseb.Enabled = btnPausea.Enabled

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Play on; used whenever playback is not running.
    ''' </summary>
    Private Sub togglePlayButtonOn()

        Try
            btnPlaya.Enabled = True
            btnPlayb.Enabled = btnPlaya.Enabled

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Play off while playing, so a second play cannot be issued.
    ''' </summary>
    Private Sub togglePlayButtonOff()

        Try
            btnPlaya.Enabled = False
            btnPlayb.Enabled = btnPlaya.Enabled

        Catch ex As Exception
        End Try
    End Sub

    'STOP PLAYER ================================================================================================================

    Private Sub stopPlayer()
        Try
            ' Stops playback and disables the timer, so ticks stop moving the trackbar, stop
            ' checking for the end and stop calling syncText.
            wmpPlayer.Ctlcontrols.stop()
            tmrAudio.Enabled = False

            'enable / disable main transport buttons
            toggleStopButtonOff()
            togglePauseButtonOff()
            togglePlayButtonOn()

        Catch ex As Exception
        End Try
    End Sub

    'PAUSE PLAYER ================================================================================================================

    Private Sub pausePlayer()
        ' Stop stays enabled while paused, so playback can be stopped from the paused state as
        ' well as from playing.
        Try
            wmpPlayer.Ctlcontrols.pause()
            tmrAudio.Enabled = False

            'enable / disable main transport buttons
            toggleStopButtonOn()
            togglePauseButtonOff()
            togglePlayButtonOn()

        Catch ex As Exception
        End Try
    End Sub

    'PLAY PLAYER ================================================================================================================

    Private Sub playPlayer()
        Try

            ' The timer is enabled together with play because its ticks are the only thing shown
            ' here that advances the trackbar and detects the end of the media.
            wmpPlayer.Ctlcontrols.play()
            tmrAudio.Enabled = True

            'enable / disable main transport buttons
            toggleStopButtonOn()
            togglePauseButtonOn()
            togglePlayButtonOff()
        Catch ex As Exception
        End Try
    End Sub

    'VOLUME ============================================================================================================

    Private Sub setVolume(ByVal vol As Integer)
        ' Player, label and slider are set together so all three show the same value. Callers pass
        ' either the slider's own value or the preset 88 from lblVolumea_Click.
        wmpPlayer.settings.volume = vol
        lblVolume.Text = CStr(vol)
        trkVolumea.Value = vol

    End Sub

    'BALANCE ============================================================================================================

    Private Sub setBalance(ByVal bal As Integer)
        ' Same pattern for balance; lblBalancea_Click passes 0 to centre it.
        wmpPlayer.settings.balance = bal
        lblBalance.Text = CStr(bal)
        trkBalancea.Value = bal

    End Sub

    ''' <summary>
    ''' trkRatea holds the rate multiplied by audioRateMultiplier as an integer. For example, with a
    ''' multiplier of 100, a slider value of 150 gives rate 1.5, and lblRate_TextChanged then shows
    ''' it as 1.50.
    ''' </summary>
    Private Sub setRate(ByVal rat As Integer)

        lblRate.Text = rat / audioRateMultiplier
        wmpPlayer.settings.rate = rat / audioRateMultiplier
        trkRatea.Value = rat

    End Sub

    Private Sub gotoStart()
        Try
            wmpPlayer.Ctlcontrols.currentPosition = 0
            ' The player position is in seconds and the trackbar is in milliseconds, so values are
            ' multiplied by 1000 whenever they pass from the player to the trackbar.
            trkAudioPosition.Value = (1000 * wmpPlayer.Ctlcontrols.currentPosition)

            setSeekBarCurrentPosition()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub gotoEnd()
        Try
            ' Stopping first turns the timer off before the position jumps, so no tick runs
            ' between the jump and the label update.
            stopPlayer()
            ' Seeks to 10 ms before the end, and Math.Abs keeps the value non-negative for media
            ' shorter than 10 ms. For example, audioDuration 185400 gives 185.39 s and a trackbar
            ' value of 185390.
            wmpPlayer.Ctlcontrols.currentPosition = Math.Abs(audioDuration / 1000 - 0.01)
            trkAudioPosition.Value = 1000 * wmpPlayer.Ctlcontrols.currentPosition

            setSeekBarCurrentPosition()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub fastReview()

        Try
            ' The player always takes the fast-review rate. The slider and label follow only when
            ' that rate times audioRateMultiplier lies within the slider's range; otherwise they
            ' keep showing the old rate.
            wmpPlayer.settings.rate = audioFastReviewRate

            If (((audioFastReviewRate * audioRateMultiplier) <= trkRatea.Maximum) And ((audioFastReviewRate * audioRateMultiplier) >= trkRatea.Minimum)) Then
                trkRatea.Value = (audioFastReviewRate * audioRateMultiplier)
                lblRate.Text = audioFastReviewRate
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub fastCue()

        Try
            ' Same rule as fastReview, using audioFastCueRate.
            wmpPlayer.settings.rate = audioFastCueRate
            If (((audioFastCueRate * audioRateMultiplier) <= trkRatea.Maximum) And ((audioFastCueRate * audioRateMultiplier) >= trkRatea.Minimum)) Then
                trkRatea.Value = (audioFastCueRate * audioRateMultiplier)
                lblRate.Text = audioFastCueRate
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' go is in seconds, negative for backward. The jump happens only if the new position lies
    ''' strictly between 0 and the duration, with no clamping: at 3 s, skip(-5) would give -2, so
    ''' the position stays at 3.
    ''' </summary>
    Private Sub skip(ByVal go As Integer)

        Try
            If ((wmpPlayer.Ctlcontrols.currentPosition + go) < wmpPlayer.currentMedia.duration And (wmpPlayer.Ctlcontrols.currentPosition + go) > 0) Then wmpPlayer.Ctlcontrols.currentPosition = wmpPlayer.Ctlcontrols.currentPosition + go
            ' The trackbar is resynced whether or not the jump happened.
            trkAudioPosition.Value = (1000 * wmpPlayer.Ctlcontrols.currentPosition)
        Catch ex As Exception
        End Try
        ' Placed outside the Try so the position label is refreshed even when the block above
        ' throws.
        setSeekBarCurrentPosition()
    End Sub

    Private Sub setAudioPosition(ByVal pos As Integer)

        ' Converts a trackbar value in milliseconds to the player's seconds; 12345 becomes 12.345
        ' s.
        wmpPlayer.Ctlcontrols.currentPosition = pos / 1000

    End Sub

    Private Sub setSeekBarCurrentPosition()
        'Convert current live position to hh:mm:ss and set label on form.

        lblAudioPosition3.Text = Microsoft.VisualBasic.Mid(fnMs2Time(wmpPlayer.Ctlcontrols.currentPosition * 1000).ToString, 1, 12) + " s"
    End Sub

    Private Sub btnLyricsFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLyricsFont.Click
        ' The dialog's result is not checked, so whatever font the dialog currently holds is
        ' applied even when it is cancelled.
        dlgLyricsFont.ShowDialog()
        Try
            rtxLyrics.Font = dlgLyricsFont.Font
        Catch ex As Exception
        End Try
    End Sub

    Private Sub trkAudioPosition_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkAudioPosition.Scroll

        ' The slider value is already in milliseconds, so it is passed straight to
        ' setAudioPosition.
        setAudioPosition(trkAudioPosition.Value)
        setSeekBarCurrentPosition()
    End Sub

    Private Sub trkVolumea_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkVolumea.Scroll

        setVolume(trkVolumea.Value)

    End Sub

    Private Sub trkRatea_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkRatea.Scroll

        Try
            ' Rate errors are shown in full with ex.ToString rather than being swallowed.
            setRate(trkRatea.Value)
        Catch ex As Exception
            MsgBox("Error: " + ex.ToString)
        End Try

    End Sub

    Private Sub trkBalancea_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkBalancea.Scroll

        setBalance(trkBalancea.Value)
    End Sub

    'STOP ================================================================================================================

    Private Sub btnStopa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopa.Click
        stopPlayer()
    End Sub

    Private Sub btnStopb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopb.Click
        stopPlayer()
    End Sub

    'PAUSE ================================================================================================================

    Private Sub btnPausea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPausea.Click
        pausePlayer()
    End Sub

    Private Sub btnPauseb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPauseb.Click
        pausePlayer()
    End Sub

    'PLAY ================================================================================================================

    Private Sub btnPlaya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlaya.Click
        playPlayer()
    End Sub

    Private Sub btnPlayb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayb.Click
        playPlayer()
    End Sub

    'GOTO BEGINNING ================================================================================================================

    Private Sub btnStarta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStarta.Click
        gotoStart()
    End Sub

    Private Sub btnStartb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartb.Click
        gotoStart()
    End Sub

    'GOTO END ================================================================================================================

    Private Sub btnEnda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnda.Click
        gotoEnd()
    End Sub

    Private Sub btnEndb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndb.Click
        gotoEnd()
    End Sub

    'FAST REVIEW ================================================================================================================

    Private Sub btnFastReviewa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFastReviewa.Click
        fastReview()
    End Sub

    Private Sub btnFastReviewb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFastReviewb.Click
        fastReview()
    End Sub

    'FAST CUE ================================================================================================================

    Private Sub btnFastCuea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFastCuea.Click
        fastCue()
    End Sub

    Private Sub btnFastCueb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFastCueb.Click
        fastCue()
    End Sub

    Private Sub btnMutea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMutea.Click
        mutePlayer()
    End Sub

    Private Sub btnOpena_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpena.Click
        openAudio()
    End Sub

    'SKIP (-) ================================================================================================================

    Private Sub btnMinus2b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus2b.Click
        skip(-2)
    End Sub

    Private Sub btnMinus5b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus5b.Click
        skip(-5)
    End Sub

    Private Sub btnMinus10b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus10b.Click
        skip(-10)
    End Sub

    'SKIP (+) ================================================================================================================

    Private Sub btnPlus2b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus2b.Click
        skip(2)
    End Sub

    Private Sub btnPlus5b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus5b.Click
        skip(5)
    End Sub

    Private Sub btnPlus10b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus10b.Click
        skip(10)
    End Sub

    Private Sub tmrAudio_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAudio.Tick

        ' Copies the live position into the trackbar in milliseconds; lblAudioPosition2 and,
        ' through setSeekBarCurrentPosition, lblAudioPosition3 get the same text.
        trkAudioPosition.Value = 1000 * wmpPlayer.Ctlcontrols.currentPosition
        lblAudioPosition2.Text = Microsoft.VisualBasic.Mid(fnMs2Time(wmpPlayer.Ctlcontrols.currentPosition * 1000).ToString, 1, 12) + " s"
        setSeekBarCurrentPosition()


        ' Treats a position within 1 ms of the end as finished. For example, with a duration of
        ' 185.4 s, playback stops once the position reaches 185.399 s.
        If wmpPlayer.Ctlcontrols.currentPosition >= (wmpPlayer.currentMedia.duration - 0.001) Then
            stopPlayer()

        End If

        ' In sync mode each tick also calls syncText, while mouse-ups in the lyrics box add no
        ' rows.
        If chkSyncText.Checked = True Then
            syncText()
        End If
    End Sub

    Private Sub lblRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRate.TextChanged
        ' Normalises whatever number was written to the label to two decimals, so 1.5 shows as
        ' 1.50; text that is not numeric makes CDbl throw.
        lblRate.Text = FormatNumber(CDbl(lblRate.Text), 2)
    End Sub

    Private Sub lblVolumea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVolumea.Click

        ' Clicking the volume caption resets the volume to the preset 88.
        setVolume(88)

    End Sub

    Private Sub lblRatea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRatea.Click

        ' Resets to normal speed: 1 times the multiplier is exactly the slider value that setRate
        ' divides back to 1.
        setRate(1 * audioRateMultiplier)

    End Sub

    Private Sub lblBalancea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBalancea.Click

        setBalance(0)

    End Sub

    Private Sub btnOpenTexta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenTexta.Click
        openLyrics()
    End Sub

    ''' <summary>
    ''' The dialog opens before the Try. Its result is not checked, and File.Exists decides whether
    ''' a file is read.
    ''' </summary>
    Private Sub openLyrics()

        dlgOpenLyrics.ShowDialog()

        Try

            If File.Exists(dlgOpenLyrics.FileName) Then

                Dim file_reader As StreamReader

                file_reader = File.OpenText(dlgOpenLyrics.FileName)

                ' The whole file is read at once into the lyrics box, replacing any earlier text.
                rtxLyrics.Text = file_reader.ReadToEnd()
                file_reader.Close()

                ' This path becomes the second field of the header line that fnSaveSync writes.
                txtLyricsFileName.Text = dlgOpenLyrics.FileName
                ' Brings the second workspace tab and tb2AudioSync to the front, then puts focus
                ' in the lyrics box, so the next click in it can record a sync row.
                tabWorkSpace.TabPages(1).Show()
                tabWorkSpace.TabPages(1).Select()
                tabWorkSpace.TabPages(1).Focus()
                tabWorkSpace.TabPages(1).BringToFront()
                tb2AudioSync.Show()
                tb2AudioSync.Select()
                tb2AudioSync.BringToFront()
                tb2AudioSync.Focus()

                rtxLyrics.Focus()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub rtxLyrics_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtxLyrics.MouseUp

        ' Rows are added only when sync mode is off; rtxLyrics.SelectionLength is cleared in every
        ' case.
        If chkSyncText.Checked = False Then

            ' Five slots are allocated; only the first four are filled, and the fifth stays
            ' Nothing.
            Dim astrRow(4) As String
            Dim lbwLine As New ListViewItem
            Dim stringTime, stringFollow As String
            Dim stringStartPos As String
            Dim strType As String

            ' Playback position in whole milliseconds; CInt rounds the fraction.
            stringTime = CInt(1000 * wmpPlayer.Ctlcontrols.currentPosition).ToString

            stringStartPos = rtxLyrics.SelectionStart.ToString
            ' The caret offset is moved back to the start of the clicked word before the following
            ' text is taken.
            stringStartPos = getWordStartForList((CInt(stringStartPos)))
            stringFollow = getFollowingTextForList(CInt(stringStartPos), 50)
            ' Pads the time to the digit count of audioDuration. For example, with 185400 (6
            ' digits), a time of 3400 becomes 003400.
            While stringTime.Length < audioDuration.ToString.Length
                If stringTime.Length < audioDuration.ToString.Length Then
                    stringTime = "0" + stringTime
                End If
            End While

            ' Pads the word start to the digit count of the text length; with 1234 characters, 57
            ' becomes 0057.
            While stringStartPos.Length < rtxLyrics.TextLength.ToString.Length
                stringStartPos = "0" + stringStartPos
            End While

            astrRow(0) = stringTime
            astrRow(1) = stringStartPos
            astrRow(2) = stringFollow.ToString

            ' shiftDown and zSleep choose the entry type, and both being set gives "Error ". All
            ' four labels are six characters wide, so any suffix added below starts in the same
            ' column.
            If shiftDown = False And zSleep = False Then
                strType = "Text  "
            ElseIf shiftDown = True And zSleep = False Then
                strType = "Title "
            ElseIf shiftDown = False And zSleep = True Then
                strType = "Sleep "
            Else
                strType = "Error "
            End If

            ' When titles persist, the marker is appended to the type text itself and is stored in
            ' the row's fourth column.
            If persistTitles = True Then
                strType = strType + "[ Persisting Titles... ]"
            End If


            astrRow(3) = strType

            lbwLine = New ListViewItem(astrRow)

            lvwSyncView.Items.Add(lbwLine)

        End If
        rtxLyrics.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Walks backward from the caret to find where the current word starts. SelectionStart is
    ''' 0-based and Mid is 1-based, so i = selectionposition + 1 addresses the character just after
    ''' the caret.
    ''' </summary>
    Private Function getWordStartForList(ByVal selectionposition As Integer) As Integer

        Dim i As Integer
        Dim looping As Boolean
        looping = False

        Dim offset As Integer = 0

        i = selectionposition + 1

        Try

            ' i never changes inside the loop, so the i >= 0 test stays true once entered; the
            ' scan ends on a blank or line character, on i <= 1, or on an exception.
            While ((looping = False) And (i >= (0)))

                ' Line breaks are caught by the vbCr and vbLf tests, because a one-character slice
                ' never equals the two-character vbNewLine. The i <= 1 test can only hold when
                ' selectionposition is 0, and then it ends the scan at once.
                If ((Microsoft.VisualBasic.Mid(rtxLyrics.Text, (i + offset), 1) = " ") Or (Microsoft.VisualBasic.Mid(rtxLyrics.Text, (i + offset), 1) = vbNewLine) Or (Microsoft.VisualBasic.Mid(rtxLyrics.Text, (i + offset), 1) = vbCr) Or (Microsoft.VisualBasic.Mid(rtxLyrics.Text, (i + offset), 1) = vbLf) Or (Microsoft.VisualBasic.Mid(rtxLyrics.Text, (i + offset), 1) = vbFormFeed) Or (Microsoft.VisualBasic.Mid(rtxLyrics.Text, (i + offset), 1) = vbTab) Or (i <= 1)) Then _
                    looping = True

                ' offset is decremented even on the pass that finds the separator, which is why
                ' the result adds 1 back.
                offset = offset - 1

            End While


        Catch ex As Exception
        End Try

        ' In "hello world" with the caret at 8, the scan finds the space at Mid index 6 with
        ' offset -4, so the result is 9 - 4 + 1 = 6, the 0-based index of "w". When no separator
        ' precedes the word, Mid is reached with a start of 0, the Catch ends the loop and the
        ' result is 1. A caret at 0 also gives 1.
        getWordStartForList = i + offset + 1

    End Function

End Class
