' Produces the form's output texts, saves them to files, and drives lyric timing and the settings
' for a player template. Five save routines each show their own save dialog and write a box's text
' to the chosen path; two of them can pre-fill the file name from a target field. The key and
' button handlers share the shiftDown and persistTitles flags with focusLyrics, and sleepSync
' appends a "Sleep" row with a zero-padded time and text position to the sync list. Choosing the
' second player entry fills rpRealDefault and rpRealUse, then copies the defaults into the
' property controls. From then on, each field's checkbox and editor handlers keep rpRealCustom in
' step with its control and set rpRealUse from either the custom or the default value.
Option Strict Off
Option Explicit On 
Imports System
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Web.HttpUtility
Imports System.Windows.Forms

Partial Public Class WASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the closing timestamp of a QuickTime text file from the full length of the loaded
    ''' media: a line break, the time in square brackets, and another line break.
    ''' </summary>
    Private Function fnQuickTimeTextFooter() As String
        Dim qtFoot As New StringBuilder

        Try

            qtFoot.Append(vbCrLf & "[")
            ' The duration in seconds is scaled to milliseconds and cut to its first 12
            ' characters. For an 83.5 second track, 83500 ms prints as "00:01:23.5000000" and is
            ' cut to "00:01:23.500". A whole-second length prints without a fraction, giving
            ' "00:01:23".
            qtFoot.Append(Mid(fnMs2Time(wmpPlayer.currentMedia.duration * 1000).ToString, 1, 12))
            qtFoot.Append("]")
            qtFoot.Append(vbCrLf)


        Catch ex As Exception
            ' If reading the media duration fails, a warning is shown and the text appended before
            ' the failure is still returned.
            MessageBox.Show("You're trying to create something from nothing." & vbCrLf & vbCrLf & _
            "Make sure that you have an audio file loaded and that you have some synchronization data." & vbCrLf & vbCrLf & _
            "No work has been done.", "QuickTime text sync generation failed...", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

        Return qtFoot.ToString
    End Function

    ''' <summary>
    ''' Turns multi-line text into HTML with a &lt;br/&gt; tag closing each line. The text is first
    ''' stripped of outer spaces and line breaks, and Windows, Unix and old Mac endings are all
    ''' normalised to LF before each LF is replaced. So "a\r\nb\rc" becomes "a\nb\nc" and then
    ''' "a&lt;br/&gt;\r\nb&lt;br/&gt;\r\nc", with no tag after the last line. Empty input is
    ''' returned unchanged, and a Nothing argument throws on the Length check.
    ''' </summary>
    Private Function fnCrLf2Html(ByVal theStr As String) As String

        If theStr.Length > 0 Then

            Dim pattern1 As String = vbCrLf
            Dim pattern2 As String = vbLf
            Dim pattern3 As String = vbCr

            Dim replaceWith As String = "<br/>" & vbCrLf

            'strip outside whitespace
            theStr = Trim(fnRemoveWhiteSpace(theStr))

            ' None of the three patterns contains a regex metacharacter, so each Regex.Replace
            ' here acts as a plain text replace.
            Try
                ' CRLF must be collapsed first; replacing lone CR before it would turn each CRLF
                ' into two LFs and so two <br/> tags.
                theStr = Regex.Replace(theStr, pattern1, pattern2)
                theStr = Regex.Replace(theStr, pattern3, pattern2)
                theStr = Regex.Replace(theStr, pattern2, replaceWith)

            Catch ex As Exception
                MsgBox("We encountered an error: " & ex.Message)
            End Try

        End If

        Return theStr

    End Function

    ''' <summary>
    ''' Removes spaces, CR and LF from both ends of the string, one character at a time; tabs and
    ''' inner whitespace stay. A CRLF pair goes as its CR and its LF separately. For "  \r\nhi \n"
    ''' the leading loop drops four characters and the trailing loop two, leaving "hi".
    ''' </summary>
    Private Function fnRemoveWhiteSpace(ByVal theStr As String) As String

        If theStr.Length > 0 Then


            Dim pattern1 As String = vbCrLf
            Dim pattern2 As String = vbLf
            Dim pattern3 As String = vbCr
            Dim strSpace As String = " "

            'strip leading
            While Mid(theStr, 1, 1) = strSpace Or _
                  Mid(theStr, 1, 1) = pattern1 Or _
                  Mid(theStr, 1, 1) = pattern2 Or _
                  Mid(theStr, 1, 1) = pattern3
                ' Mid with the full length as its count returns everything from the second
                ' character on. Once the string is empty, Mid returns an empty string, which
                ' matches none of the tested characters, so the loop stops.
                theStr = Mid(theStr, 2, theStr.Length)
            End While

            'strip trailing
            While theStr.Length > 0 AndAlso (Mid(theStr, theStr.Length, 1) = strSpace Or _
                Mid(theStr, theStr.Length, 1) = pattern1 Or _
                Mid(theStr, theStr.Length, 1) = pattern2 Or _
                Mid(theStr, theStr.Length, 1) = pattern3)
                ' The Length guard in the loop condition handles a string made only of removable
                ' characters, which is already empty after the leading pass.
                theStr = Mid(theStr, 1, theStr.Length - 1)
            End While

        End If

        Return theStr
    End Function

    ''' <summary>
    ''' Wraps TimeSpan.FromMilliseconds so the player's duration, scaled from seconds, can be
    ''' formatted as a clock time.
    ''' </summary>
    Private Function fnMs2Time(ByVal milliseconds As Double) As TimeSpan
        Return TimeSpan.FromMilliseconds(milliseconds)
    End Function


    ''' <summary>
    ''' Each save button passes its own rich text box to a save routine that owns a matching save
    ''' dialog.
    ''' </summary>
    Private Sub btnSaveHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveHtml.Click
        saveHtml(rtxHtml)
    End Sub

    ''' <summary>
    ''' Writes the box's text to the chosen file, replacing any existing file, and WriteLine adds a
    ''' trailing line break. The title bar shows the path only after the write completes. Any
    ''' exception, such as a denied write, is shown in a message. Cancel writes nothing.
    ''' </summary>
    Private Function saveHtml(ByVal theBox As Object) As Boolean
        Dim strFileName As String

        'This try block will catch any exceptions that we might throw.
        'If any bad input comes from the user or if the user tries to write
        'to a file without proper permissions, for example.
        Try

            Select Case dlgSaveHtml.ShowDialog()

                Case DialogResult.Cancel

                Case DialogResult.OK
                    'The user selected the Save button, so you can start writing to the file

                    strFileName = dlgSaveHtml.FileName

                    Dim outputFile As New StreamWriter(strFileName)
                    ' theBox is typed Object, so .Text is resolved at run time under Option Strict
                    ' Off; an object without a Text property raises an exception that is caught
                    ' below.
                    outputFile.WriteLine(theBox.Text)
                    outputFile.Flush()
                    outputFile.Close()

                    Me.Text = strFileName
            End Select
        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try

    End Function

    Private Sub btnSaveSmil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSmil.Click
        saveSmil(rtxSmil)
    End Sub

    ''' <summary>
    ''' Works like saveHtml with its own dialog. When chkRealSmilTarget is ticked, the dialog opens
    ''' with the name from txtRealSmilTarget already filled in; otherwise it keeps the name it held
    ''' after its last use.
    ''' </summary>
    Private Function saveSmil(ByVal theBox As Object) As Boolean
        Dim strFileName As String

        'This try block will catch any exceptions that we might throw.
        'If any bad input comes from the user or if the user tries to write
        'to a file without proper permissions, for example.
        Try
            If chkRealSmilTarget.Checked Then
                dlgSaveSmil.FileName = txtRealSmilTarget.Text
            End If

            Select Case dlgSaveSmil.ShowDialog()

                Case DialogResult.Cancel

                Case DialogResult.OK
                    'The user selected the Save button, so you can start writing to the file

                    strFileName = dlgSaveSmil.FileName

                    Dim outputFile As New StreamWriter(strFileName)
                    outputFile.WriteLine(theBox.Text)
                    outputFile.Flush()
                    outputFile.Close()

                    ' All five save routines write to the window title, so it shows whichever
                    ' output was saved last.
                    Me.Text = strFileName
            End Select
        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try

    End Function

    Private Sub btnSaveRealText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveRealText.Click
        saveRealText(rtxRealText)
    End Sub

    ''' <summary>
    ''' Same flow as saveSmil, pre-filling from txtRealTextTarget when chkRealTextTarget is ticked.
    ''' fnInitializeRealProperties fills that target with the bare file name of the RealText source,
    ''' for example RealText.rt.
    ''' </summary>
    Private Function saveRealText(ByVal theBox As Object) As Boolean
        Dim strFileName As String

        'This try block will catch any exceptions that we might throw.
        'If any bad input comes from the user or if the user tries to write
        'to a file without proper permissions, for example.
        Try
            If chkRealTextTarget.Checked Then
                dlgSaveRealText.FileName = txtRealTextTarget.Text
            End If

            Select Case dlgSaveRealText.ShowDialog()

                Case DialogResult.Cancel

                Case DialogResult.OK
                    'The user selected the Save button, so you can start writing to the file

                    strFileName = dlgSaveRealText.FileName

                    Dim outputFile As New StreamWriter(strFileName)
                    outputFile.WriteLine(theBox.Text)
                    outputFile.Flush()
                    outputFile.Close()

                    Me.Text = strFileName
            End Select
        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Same flow as saveHtml, using the SAMI dialog and no pre-filled name.
    ''' </summary>
    Private Function saveSami(ByVal theBox As Object) As Boolean
        Dim strFileName As String

        'This try block will catch any exceptions that we might throw.
        'If any bad input comes from the user or if the user tries to write
        'to a file without proper permissions, for example.
        Try

            Select Case dlgSaveSami.ShowDialog()

                Case DialogResult.Cancel

                Case DialogResult.OK
                    'The user selected the Save button, so you can start writing to the file

                    strFileName = dlgSaveSami.FileName

                    Dim outputFile As New StreamWriter(strFileName)
                    outputFile.WriteLine(theBox.Text)
                    outputFile.Flush()
                    outputFile.Close()

                    Me.Text = strFileName
            End Select
        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try

    End Function

    Private Sub btnSaveSami_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSami.Click
        saveSami(rtxSami)
    End Sub

    Private Sub btnSaveQuickTimeText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveQuickTimeText.Click
        saveQuickTimeText(rtxQuickTimeText)
    End Sub

    ''' <summary>
    ''' Same flow as saveHtml, using the QuickTime text dialog.
    ''' </summary>
    Private Function saveQuickTimeText(ByVal theBox As Object) As Boolean
        Dim strFileName As String

        'This try block will catch any exceptions that we might throw.
        'If any bad input comes from the user or if the user tries to write
        'to a file without proper permissions, for example.
        Try

            Select Case dlgSaveQuickTimeText.ShowDialog()

                Case DialogResult.Cancel

                Case DialogResult.OK
                    'The user selected the Save button, so you can start writing to the file

                    strFileName = dlgSaveQuickTimeText.FileName

                    Dim outputFile As New StreamWriter(strFileName)
                    outputFile.WriteLine(theBox.Text)
                    outputFile.Flush()
                    outputFile.Close()

                    Me.Text = strFileName
            End Select
        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Each press of Shift flips title mode and each press of Ctrl flips persisting titles (a held
    ''' key's auto-repeat counts as presses); other keys typed while they are held leave the modes.
    ''' </summary>
    Private Sub rtxLyrics_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtxLyrics.KeyDown
        If e.KeyCode = Keys.ShiftKey Then
            titleMode()
        ElseIf e.KeyCode = Keys.ControlKey Then
            persistTitlesMode()
        End If
    End Sub

    ''' <summary>
    ''' Only a lower-case z typed in the lyrics box adds a sleep marker. Shift+Z produces "Z", which
    ''' does not match, and the Shift press itself has already toggled title mode in KeyDown.
    ''' </summary>
    Private Sub rtxLyrics_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtxLyrics.KeyPress
        If e.KeyChar = "z" Then
            sleepSync()
        End If
    End Sub

    ''' <summary>
    ''' Adds a "Sleep" row to the sync list at the player's current position and the caret position
    ''' in the lyrics, but only while chkSyncText is unchecked. The row's columns are the time in
    ''' ms, the text position, a single space and the word Sleep.
    ''' </summary>
    Private Sub sleepSync()

        If chkSyncText.Checked = False Then

            Dim strCurrentTime, strWordStart As String

            Dim lvi As ListViewItem
            Dim astrRow(4) As String

            lvi = New ListViewItem
            ' CInt rounds the millisecond value to the nearest whole number, with exact halves
            ' going to the even neighbour.
            strCurrentTime = CInt(wmpPlayer.Ctlcontrols.currentPosition * 1000).ToString

            strWordStart = rtxLyrics.SelectionStart.ToString
            strWordStart = getWordStartForList(strWordStart)

            ' Both numbers are left-padded with zeros to the digit count of their limit, so
            ' equal-width strings compare as text the same way they compare as numbers. If
            ' audioDuration is 215000 (six digits), a position of 12.3456 s becomes 12346 and then
            ' "012346". With 1500 characters of lyrics, a start of "37" becomes "0037".
            While strCurrentTime.Length < audioDuration.ToString.Length

                If strCurrentTime.Length < audioDuration.ToString.Length Then
                    strCurrentTime = "0" & strCurrentTime
                End If

            End While

            While strWordStart.Length < rtxLyrics.TextLength.ToString.Length
                strWordStart = "0" & strWordStart
            End While

            astrRow(0) = strCurrentTime
            astrRow(1) = strWordStart
            astrRow(2) = " "
            astrRow(3) = "Sleep"

            lvi = New ListViewItem(astrRow)
            lvwSyncView.Items.Add(lvi)


        End If

    End Sub

    Private Sub mnuOpenLyrics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenLyrics.Click
        openLyrics()
    End Sub

    Private Sub btnSleepSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSleepSync.Click
        sleepSync()
    End Sub

    Private Sub btnFocusLyrics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFocusLyrics.Click
        focusLyrics()
    End Sub

    ''' <summary>
    ''' Returns keyboard focus to the lyrics box and forces both modes off, restoring normal colours
    ''' whatever their previous state; unlike titleMode and persistTitlesMode it does not toggle.
    ''' </summary>
    Private Sub focusLyrics()

        rtxLyrics.Focus()
        shiftDown = False
        persistTitles = False
        ' Setting Checked from code does not raise the checkbox's Click event, so
        ' chkPersistTitles_Click does not run here and persistTitles stays False.
        chkPersistTitles.Checked = False

        rtxLyrics.BackColor = SystemColors.Window
        rtxLyrics.ForeColor = SystemColors.WindowText

    End Sub

    ''' <summary>
    ''' Flips title mode and shows the state on the lyrics box: system tooltip colours while on,
    ''' normal window colours while off.
    ''' </summary>
    Private Sub titleMode()

        shiftDown = Not shiftDown

        If shiftDown Then
            rtxLyrics.BackColor = SystemColors.Info
            rtxLyrics.ForeColor = SystemColors.InfoText
        Else
            rtxLyrics.BackColor = SystemColors.Window
            rtxLyrics.ForeColor = SystemColors.WindowText
        End If
        ' Focus goes back to the lyrics box, so toggling the mode with a button leaves the user
        ' ready to keep typing.
        rtxLyrics.Focus()
    End Sub

    Private Sub btnTitleMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTitleMode.Click
        titleMode()
    End Sub

    Private Sub btnPersistTitles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPersistTitles.Click
        persistTitlesMode()
    End Sub

    ''' <summary>
    ''' Flips persistTitles and mirrors it in chkPersistTitles. A user click on that checkbox
    ''' toggles its own Checked before raising Click; this method then flips the flag and sets
    ''' Checked to the same value, so box and flag stay equal as long as they were equal before.
    ''' </summary>
    Private Sub persistTitlesMode()

        persistTitles = Not persistTitles

        If persistTitles = True Then
            chkPersistTitles.Checked = True
        Else
            chkPersistTitles.Checked = False
        End If

        rtxLyrics.Focus()
    End Sub


    Private Sub chkPersistTitles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPersistTitles.Click
        persistTitlesMode()
    End Sub


    Private Sub chkSyncText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSyncText.CheckedChanged
        sortByTime()
    End Sub

    ''' <summary>
    ''' Only the second entry (index 1) reacts. The defaults are built first because
    ''' fnInitializeRealProperties reads rpRealDefault to fill the controls; then the preview
    ''' browser loads the template page from the application folder.
    ''' </summary>
    Private Sub lbxChoosePlayer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbxChoosePlayer.SelectedIndexChanged
        If lbxChoosePlayer.SelectedIndex = 1 Then
            'realplayer
            fnInitializeReal01()
            fnInitializeRealProperties()

            axbChoosePlayerPreview.Navigate(Application.StartupPath & "\AudioWASPHtml\RealPlayer\RealPlayerTemplate01.htm")

        End If
    End Sub

    ''' <summary>
    ''' Fills rpRealDefault and rpRealUse with the same starting values, except that the RealText
    ''' source of rpRealDefault points into AudioWASPtmp while that of rpRealUse points into
    ''' HtmlPreview. Returns True when every assignment succeeds. Any exception is swallowed and
    ''' False is returned, with the fields set so far left in place.
    ''' </summary>
    Private Function fnInitializeReal01() As Boolean

        Dim returnVal As Boolean = False
        Try

            rpRealDefault.strID = "AudioWaspRealPlayer"
            rpRealDefault.strName = "AudioWaspRealPlayer"
            rpRealDefault.intWidth = 360
            rpRealDefault.intHeight = 100
            rpRealDefault.strSrc = Application.StartupPath & "\AudioWASPHtml\HtmlPreview\AudioWASPRealSmil.smil"
            rpRealDefault.strType = "audio/x-pn-realaudio-plugin"
            rpRealDefault.strControls = "ImageWindow"
            rpRealDefault.strConsole = "AudioWaspConsole"
            rpRealDefault.blnAutostart = False
            rpRealDefault.blnNologo = True
            rpRealDefault.blnNojava = False
            rpRealDefault.strBackgroundcolor = "#000000"
            rpRealDefault.strMediaBackgroundcolor = "#808080"
            rpRealDefault.blnCenter = False
            rpRealDefault.blnMaintainaspect = True
            rpRealDefault.blnLoop = False
            rpRealDefault.intNumloop = 1

            rpRealDefault.intWidthAudioRegion = 0
            rpRealDefault.intHeightAudioRegion = 0

            rpRealDefault.intTopCaptionMargin = 5
            rpRealDefault.intLeftCaptionMargin = 5

            rpRealDefault.intTopAudioMargin = 5
            rpRealDefault.intLeftAudioMargin = 5

            ' The caption region is the player size less a margin on each side: 100 - 2×5 = 90
            ' high and 360 - 2×5 = 350 wide.
            rpRealDefault.intHeightCaptionRegion = rpRealDefault.intHeight - (rpRealDefault.intTopCaptionMargin * 2)
            rpRealDefault.intWidthCaptionRegion = rpRealDefault.intWidth - (rpRealDefault.intLeftCaptionMargin * 2)

            rpRealDefault.strRealTextSrc = Application.StartupPath & "\AudioWASPtmp\RealText.rt"

            ' File.Exists returns False for an empty, missing or malformed path, so without a
            ' usable audio file the bundled template MP3 is used.
            If File.Exists(txtAudioFile.Text) Then
                rpRealDefault.strAudioSrc = txtAudioFile.Text
            Else
                rpRealDefault.strAudioSrc = Application.StartupPath & "\AudioWASPHtml\RealPlayer\RealPlayerTemplate01.MP3"
            End If

            rpRealDefault.blnWordWrap = True

            rpRealDefault.strTitleColor = "#FFFFFF"
            rpRealDefault.strTextColor = "#FFFFFF"
            rpRealDefault.intTitleSize = 5
            rpRealDefault.intTextSize = 3
            rpRealDefault.strTitleFontFace = "Arial"
            rpRealDefault.strTextFontFace = "Arial"

            ' rpRealUse starts with the same values, set field by field. Afterwards the per-field
            ' handlers decide, field by field, whether it holds the custom or the default value.
            rpRealUse.strID = "AudioWaspRealPlayer"
            rpRealUse.strName = "AudioWaspRealPlayer"
            rpRealUse.intWidth = 360
            rpRealUse.intHeight = 100
            rpRealUse.strSrc = Application.StartupPath & "\AudioWASPHtml\HtmlPreview\AudioWASPRealSmil.smil"
            rpRealUse.strType = "audio/x-pn-realaudio-plugin"
            rpRealUse.strControls = "ImageWindow"
            rpRealUse.strConsole = "AudioWaspConsole"
            rpRealUse.blnAutostart = False
            rpRealUse.blnNologo = True
            rpRealUse.blnNojava = False
            rpRealUse.strBackgroundcolor = "#000000"
            rpRealUse.strMediaBackgroundcolor = "#808080"
            rpRealUse.blnCenter = False
            rpRealUse.blnMaintainaspect = True
            rpRealUse.blnLoop = False
            rpRealUse.intNumloop = 1

            rpRealUse.intWidthAudioRegion = 0
            rpRealUse.intHeightAudioRegion = 0

            rpRealUse.intTopCaptionMargin = 5
            rpRealUse.intLeftCaptionMargin = 5

            rpRealUse.intTopAudioMargin = 5
            rpRealUse.intLeftAudioMargin = 5

            rpRealUse.intHeightCaptionRegion = rpRealUse.intHeight - (rpRealUse.intTopCaptionMargin * 2)
            rpRealUse.intWidthCaptionRegion = rpRealUse.intWidth - (rpRealUse.intLeftCaptionMargin * 2)

            rpRealUse.strRealTextSrc = Application.StartupPath & "\AudioWASPHtml\HtmlPreview\AudioWASPRealTextFile.rt"

            If File.Exists(txtAudioFile.Text) Then
                rpRealUse.strAudioSrc = txtAudioFile.Text
            Else
                rpRealUse.strAudioSrc = Application.StartupPath & "\AudioWASPHtml\RealPlayer\RealPlayerTemplate01.MP3"
            End If

            rpRealUse.blnWordWrap = True

            rpRealUse.strTitleColor = "#FFFFFF"
            rpRealUse.strTextColor = "#FFFFFF"
            rpRealUse.intTitleSize = 5
            rpRealUse.intTextSize = 3
            rpRealUse.strTitleFontFace = "Arial"
            rpRealUse.strTextFontFace = "Arial"

            returnVal = True

        Catch ex As Exception
        End Try

        Return returnVal

    End Function

    ''' <summary>
    ''' Copies rpRealDefault into the editing controls, then ticks the use-custom checkboxes. When
    ''' an assignment changes a control's value, it raises that control's change event, and the
    ''' handlers below copy the value into rpRealCustom and rpRealUse. Returns True on success; an
    ''' exception shows a message and returns False, leaving the later controls unfilled.
    ''' </summary>
    Private Function fnInitializeRealProperties() As Boolean

        Dim returnVal As Boolean = False

        Try

            txtRealID.Text = rpRealDefault.strID

            txtRealName.Text = rpRealDefault.strName

            c1nudRealWidth.Value = rpRealDefault.intWidth

            c1nudRealHeight.Value = rpRealDefault.intHeight

            txtRealSrc.Text = rpRealDefault.strSrc

            cbxRealBackgroundcolor.Text = rpRealDefault.strBackgroundcolor

            cbxRealMediaBackgroundcolor.Text = rpRealDefault.strMediaBackgroundcolor

            ' Boolean settings appear as the text "True" or "False" on toggle buttons.
            btnRealLoop.Text = rpRealDefault.blnLoop.ToString

            c1nudRealNumLoop.Value = rpRealDefault.intNumloop

            c1nudRealWidthAudioRegion.Value = rpRealDefault.intWidthAudioRegion

            c1nudRealHeightAudioRegion.Value = rpRealDefault.intHeightAudioRegion

            c1nudRealTopCaptionMargin.Value = rpRealDefault.intTopCaptionMargin

            c1nudRealLeftCaptionMargin.Value = rpRealDefault.intLeftCaptionMargin

            c1nudRealTopAudioMargin.Value = rpRealDefault.intTopAudioMargin

            c1nudRealLeftAudioMargin.Value = rpRealDefault.intLeftAudioMargin

            c1nudRealHeightCaptionRegion.Value = rpRealDefault.intHeightCaptionRegion

            c1nudRealWidthCaptionRegion.Value = rpRealDefault.intWidthCaptionRegion

            txtRealRealTextSrc.Text = rpRealDefault.strRealTextSrc

            ' Target fields get only the file name, so a source of ...\AudioWASPtmp\RealText.rt
            ' gives RealText.rt.
            txtRealTextTarget.Text = Path.GetFileName(rpRealDefault.strRealTextSrc)

            txtRealAudioSrc.Text = rpRealDefault.strAudioSrc

            txtRealAudioTarget.Text = Path.GetFileName(rpRealDefault.strAudioSrc)

            cbxRealTitleColor.Text = rpRealDefault.strTitleColor

            cbxRealTextColor.Text = rpRealDefault.strTextColor

            cbxRealTitleFontFace.Text = rpRealDefault.strTitleFontFace

            cbxRealTextFontFace.Text = rpRealDefault.strTextFontFace

            c1nudRealTitleSize.Value = rpRealDefault.intTitleSize

            c1nudRealTextSize.Value = rpRealDefault.intTextSize

            cbxRealType.Text = rpRealDefault.strType

            cbxRealControls.Text = rpRealDefault.strControls

            txtRealConsole.Text = rpRealDefault.strConsole

            btnRealAutostart.Text = rpRealDefault.blnAutostart.ToString

            btnRealNologo.Text = rpRealDefault.blnNologo.ToString

            btnRealNojava.Text = rpRealDefault.blnNojava.ToString

            btnRealCenter.Text = rpRealDefault.blnCenter.ToString

            btnRealMaintainaspect.Text = rpRealDefault.blnMaintainaspect.ToString

            btnRealWordwrap.Text = rpRealDefault.blnWordWrap.ToString

            'use defaults
            chkRealID.Checked = True
            ' A ticked box makes rpRealUse follow the control. Since each control was just loaded
            ' with its default, the values match either way until the user edits one.
            chkRealName.Checked = True
            chkRealWidth.Checked = True
            chkRealHeight.Checked = True
            chkRealSrc.Checked = True

            chkRealBackgroundcolor.Checked = True
            chkRealMediaBackgroundcolor.Checked = True

            chkRealLoop.Checked = True
            chkRealNumLoop.Checked = True
            chkRealWidthAudioRegion.Checked = True
            chkRealHeightAudioRegion.Checked = True
            chkRealTopCaptionMargin.Checked = True
            chkRealLeftCaptionMargin.Checked = True
            chkRealTopAudioMargin.Checked = True
            chkRealLeftAudioMargin.Checked = True
            chkRealHeightCaptionRegion.Checked = True
            chkRealWidthCaptionRegion.Checked = True

            chkRealRealTextSrc.Checked = True

            chkRealAudioSrc.Checked = True

            chkRealTitleColor.Checked = True
            chkRealTextColor.Checked = True
            chkRealTitleFontFace.Checked = True
            chkRealTextFontFace.Checked = True
            chkRealTitleSize.Checked = True
            chkRealTextSize.Checked = True

            chkRealType.Checked = True

            chkRealControls.Checked = True
            chkRealConsole.Checked = True

            chkRealAutostart.Checked = True
            chkRealNologo.Checked = True
            chkRealNojava.Checked = True
            chkRealCenter.Checked = True
            chkRealMaintainaspect.Checked = True
            chkRealWordWrap.Checked = True
            returnVal = True

        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try

        Return returnVal

    End Function

    ''' <summary>
    ''' Every field handler below follows this pattern: the checkbox chooses whether rpRealUse takes
    ''' the control's value (kept in rpRealCustom) or rpRealDefault. Unticking while
    ''' chkRealUpdateToDefaults is ticked also resets the control to its default first. Without that
    ''' option, the custom text stays in the box but is no longer used.
    ''' </summary>
    Private Sub chkRealID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRealID.CheckedChanged

        If chkRealID.Checked = False And chkRealUpdateToDefaults.Checked Then
            txtRealID.Text = rpRealDefault.strID
        End If

        ' Custom is refreshed from the control on every toggle, so ticking the box again restores
        ' whatever the control shows.
        rpRealCustom.strID = txtRealID.Text

        If chkRealID.Checked Then
            rpRealUse.strID = rpRealCustom.strID
        Else
            rpRealUse.strID = rpRealDefault.strID
        End If

    End Sub

    ''' <summary>
    ''' Typing keeps rpRealCustom current on every change. rpRealUse takes the new text only while
    ''' the checkbox is ticked; otherwise it is set back to the default.
    ''' </summary>
    Private Sub txtRealID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRealID.TextChanged

        rpRealCustom.strID = txtRealID.Text

        If chkRealID.Checked Then
            rpRealUse.strID = rpRealCustom.strID
        Else
            rpRealUse.strID = rpRealDefault.strID
        End If

    End Sub

    Private Sub chkRealName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRealName.CheckedChanged

        If chkRealName.Checked = False And chkRealUpdateToDefaults.Checked Then
            txtRealName.Text = rpRealDefault.strName
        End If

        rpRealCustom.strName = txtRealName.Text

        If chkRealName.Checked Then
            rpRealUse.strName = rpRealCustom.strName
        Else
            rpRealUse.strName = rpRealDefault.strName
        End If

    End Sub

    Private Sub txtRealName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRealName.TextChanged

        rpRealCustom.strName = txtRealName.Text

        If chkRealName.Checked Then
            rpRealUse.strName = rpRealCustom.strName
        Else
            rpRealUse.strName = rpRealDefault.strName
        End If

    End Sub


    ''' <summary>
    ''' Same pattern for width. The numeric control's Value is converted implicitly to the integer
    ''' field under Option Strict Off.
    ''' </summary>
    Private Sub chkRealWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRealWidth.CheckedChanged

        If chkRealWidth.Checked = False And chkRealUpdateToDefaults.Checked Then
            c1nudRealWidth.Value = rpRealDefault.intWidth
        End If

        rpRealCustom.intWidth = c1nudRealWidth.Value

        If chkRealWidth.Checked Then
            rpRealUse.intWidth = rpRealCustom.intWidth
        Else
            rpRealUse.intWidth = rpRealDefault.intWidth
        End If
    End Sub

    ''' <summary>
    ''' Leaving the width control turns its value into a whole number no lower than zero, then
    ''' updates rpRealCustom and rpRealUse like the checkbox handler. Math.Round on a Decimal sends
    ''' exact halves to the even neighbour, so 360.5 becomes 360 and 361.5 becomes 362, while -3
    ''' becomes 0.
    ''' </summary>
    Private Sub c1nudRealWidth_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1nudRealWidth.LostFocus

        c1nudRealWidth.Value = Math.Round(c1nudRealWidth.Value)
        If c1nudRealWidth.Value < 0 Then
            c1nudRealWidth.Value = 0
        End If

        rpRealCustom.intWidth = c1nudRealWidth.Value

        If chkRealWidth.Checked Then
            rpRealUse.intWidth = rpRealCustom.intWidth
        Else
            rpRealUse.intWidth = rpRealDefault.intWidth
        End If

    End Sub

    ''' <summary>
    ''' Same checkbox pattern as chkRealWidth_CheckedChanged, applied to height.
    ''' </summary>
    Private Sub chkRealHeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRealHeight.CheckedChanged

        If chkRealHeight.Checked = False And chkRealUpdateToDefaults.Checked Then
            c1nudRealHeight.Value = rpRealDefault.intHeight
        End If

        rpRealCustom.intHeight = c1nudRealHeight.Value

        If chkRealHeight.Checked Then
            rpRealUse.intHeight = rpRealCustom.intHeight
        Else
            rpRealUse.intHeight = rpRealDefault.intHeight
        End If
    End Sub

End Class
