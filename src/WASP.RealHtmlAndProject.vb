' Builds a Real-format web page preview and handles the form's file menus. fnGenerateRealHtml01
' copies the chosen RealText and audio sources into the HtmlPreview folder under the startup path,
' takes HTML and SMIL text from rpRealUse, cuts full source paths down to bare file names, writes
' both files and shows the page in axbPlayerHtml. The target-name text boxes and check boxes push
' names into rpRealCustom and rpRealUse through the subSet helpers, so those must run before
' generation for the path replacements to match. The rest opens a saved sync file into the player,
' lyrics box and list, fades the form out on exit, blocks a second running copy and launches help.
Option Explicit On 
Imports System.IO
Imports System.CodeDom
Imports Microsoft.MediaPlayer.Interop
Imports System.Web
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.Keys
Imports System.Threading
Imports System.Math
Imports System.String
Imports System.Web.HttpUtility
Imports System.Data.Common

Partial Public Class WASP
    Inherits System.Windows.Forms.Form

#Region " Real properties "
    ''' <summary>
    ''' Returns True once both preview files are written and the browser is pointed at them. Any
    ''' exception, from a missing source to a locked file, ends in the checklist message and False.
    ''' When forWeb is set and txtWebUrl holds more than 11 characters, the URL goes to fnSmil01;
    ''' otherwise the overload without it is used.
    ''' </summary>
    Private Function fnGenerateRealHtml01(ByVal forWeb As Boolean) As Boolean
        'NOT to be deleted anytime soon. Useful in case we decide to go back to simpler first apparoach
        Try
            Dim strRealSmilFileName As String
            Dim fsRealSmilFile As System.IO.StreamWriter
            Dim strHtml As String
            Dim strSmil As String
            Dim strRealSmilTarget As String
            Dim strRealTextTarget As String
            ' Unchecked targets fall back to defaults: the SMIL file is named
            ' AudioWASPRealSmil.smil, and the audio keeps its source file name.
            If chkRealSmilTarget.Checked Then
                strRealSmilTarget = txtRealSmilTarget.Text
            Else
                strRealSmilTarget = "AudioWASPRealSmil.smil"
            End If
            Dim strRealAudioTarget As String
            If chkRealAudioTarget.Checked Then
                strRealAudioTarget = txtRealAudioTarget.Text
            Else
                strRealAudioTarget = Path.GetFileName(txtRealAudioSrc.Text)
            End If
            If chkRealTextTarget.Checked Then
                strRealTextTarget = txtRealTextTarget.Text
            End If
            ' The RealText source is copied unless it already sits in the preview folder. This
            ' first test compares paths case-insensitively. The destination name comes from
            ' rpRealUse.strRealTextSrc, not from the text box.
            If File.Exists(txtRealRealTextSrc.Text) And txtRealRealTextSrc.Text.ToLower <> (Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & _
            Path.GetFileName(txtRealRealTextSrc.Text)).ToLower Then
                System.IO.File.Copy(txtRealRealTextSrc.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & _
                Path.GetFileName(rpRealUse.strRealTextSrc), True)
            ElseIf File.Exists(txtRealRealTextSrc.Text) And txtRealRealTextSrc.Text = Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & _
            Path.GetFileName(txtRealRealTextSrc.Text) Then
                'do nothing, otherwise we could end up deleting the file...
            End If
            ' Because of the Or, the copy is skipped only when the source equals the preview path
            ' under both its own name and the target name. Source C:\a\song.mp3 with target
            ' song.mp3 copies. Source preview\song.mp3 with target song.mp3 skips. Source
            ' preview\song.mp3 with target other.mp3 copies it as other.mp3.
            If File.Exists(txtRealAudioSrc.Text) And (txtRealAudioSrc.Text <> Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & _
            Path.GetFileName(txtRealAudioSrc.Text) Or txtRealAudioSrc.Text <> Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & _
            strRealAudioTarget) Then
                If File.Exists(Application.StartupPath + "\AudioWASPHtml\HtmlPreview\" + strRealAudioTarget) Then
                    'The Attributes.ReadOnly property is not on... being a bit more defensive
                    File.SetAttributes(Application.StartupPath + "\AudioWASPHtml\HtmlPreview\" + strRealAudioTarget, FileAttributes.Normal)
                End If
                ' Overwrite is allowed, so an audio file left from an earlier preview is replaced.
                System.IO.File.Copy(txtRealAudioSrc.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & strRealAudioTarget, True)
            ElseIf File.Exists(txtRealAudioSrc.Text) And txtRealAudioSrc.Text = Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & _
            strRealAudioTarget Then
                'Do nothing
            End If

            ' The rich text boxes also serve as working buffers. After generation they show the
            ' text with shortened paths, not the raw template output.
            rtxHtml.Text = rpRealUse.fnHtml01
            If txtWebUrl.Text.Length > 11 And forWeb = True Then
                rtxSmil.Text = rpRealUse.fnSmil01(txtWebUrl.Text)
            Else
                rtxSmil.Text = rpRealUse.fnSmil01()
            End If

            If System.IO.File.Exists(Application.StartupPath + "\AudioWASPHtml\HtmlPreview\AudioWASPRealHtml.htm") Then
                System.IO.File.Delete(Application.StartupPath + "\AudioWASPHtml\HtmlPreview\AudioWASPRealHtml.htm")
            End If
            ' Path.GetFullPath throws on an empty txtRealSrc, which sends generation to the
            ' failure message.
            Dim strRealHtmlTargetLocation As String = Path.GetFullPath(txtRealSrc.Text)
            strHtml = rtxHtml.Text
            ' The HTML refers to the SMIL file by name only, for example C:\work\show.smil becomes
            ' show.smil, because the SMIL file is written beside the HTML. String.Replace throws
            ' if strSrc is empty, which also ends in the failure path.
            rtxHtml.Text = strHtml.Replace(rpRealUse.strSrc, Path.GetFileName(rpRealUse.strSrc))

            ' The HTML name is fixed; it is the same path deleted above and navigated to at the
            ' end.
            Dim strRealHtmlFileName As String = Application.StartupPath & "\AudioWASPHtml\HtmlPreview\AudioWASPRealHtml.htm"
            Dim fsRealHtmlFile As New System.IO.StreamWriter(strRealHtmlFileName)
            fsRealHtmlFile.WriteLine(rtxHtml.Text)
            fsRealHtmlFile.Flush()
            fsRealHtmlFile.Close()

            strSmil = rtxSmil.Text
            ' RealText and audio paths inside the SMIL are likewise cut to file names, matching
            ' the names the files were copied under.
            strSmil = strSmil.Replace(rpRealUse.strRealTextSrc, Path.GetFileName(rpRealUse.strRealTextSrc))
            rtxSmil.Text = strSmil.Replace(rpRealUse.strAudioSrc, Path.GetFileName(rpRealUse.strAudioSrc))

            If System.IO.File.Exists(Application.StartupPath + "\AudioWASPHtml\HtmlPreview\" + strRealSmilTarget) Then
                System.IO.File.Delete(Application.StartupPath + "\AudioWASPHtml\HtmlPreview\" + strRealSmilTarget)
            End If

            ' The HTML reaches this file through rpRealUse.strSrc, which subSetRealSmilFileName
            ' sets from the same check box and text box.
            strRealSmilFileName = Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & strRealSmilTarget
            fsRealSmilFile = New System.IO.StreamWriter(strRealSmilFileName)

            fsRealSmilFile.WriteLine(rtxSmil.Text)
            fsRealSmilFile.Flush()
            fsRealSmilFile.Close()
            ' Navigation comes last, after both writers are closed, so the browser reads complete
            ' files.
            axbPlayerHtml.Navigate(Application.StartupPath & "\AudioWASPHtml\HtmlPreview\AudioWASPRealHtml.htm")
            Return True
        Catch ex As Exception
            MessageBox.Show("HTML generation failed. Please check:" + vbCrLf + vbTab + _
                "Are your file names entered?" + vbCrLf + vbTab + "Did you select a template?" + _
                vbCrLf + vbTab + "Are your source files there?" + vbCrLf + vbTab + _
                "Is the preview currently playing or paused?" + vbCrLf + _
                "To troubleshoot, check and uncheck source files and double check file names. Also see the online documentation.", _
                "HTML generation failed", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Warning, _
                MessageBoxDefaultButton.Button1)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The path is taken only if the chosen file exists, so cancelling leaves the text box as it
    ''' was. Each of the three open handlers disposes its dialog after use.
    ''' </summary>
    Private Sub btnOpenRealSmilSrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenRealSmilSrc.Click
        dlgOpenRealSmilSrc.ShowDialog()
        If File.Exists(dlgOpenRealSmilSrc.FileName) Then
            txtRealSrc.Text = dlgOpenRealSmilSrc.FileName
        End If
        dlgOpenRealSmilSrc.Dispose()
    End Sub

    Private Sub btnOpenRealRealTextSrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenRealRealTextSrc.Click
        dlgOpenRealRealTextSrc.ShowDialog()
        If File.Exists(dlgOpenRealRealTextSrc.FileName) Then
            txtRealRealTextSrc.Text = dlgOpenRealRealTextSrc.FileName
        End If
        dlgOpenRealRealTextSrc.Dispose()
    End Sub

    Private Sub btnOpenRealAudioSrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenRealAudioSrc.Click
        dlgOpenRealAudioSrc.ShowDialog()
        If File.Exists(dlgOpenRealAudioSrc.FileName) Then
            txtRealAudioSrc.Text = dlgOpenRealAudioSrc.FileName
        End If
        dlgOpenRealAudioSrc.Dispose()
    End Sub

#End Region
    ''' <summary>
    ''' Exit does not close at once; it starts the fade timer.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        tmrExit.Enabled = True
    End Sub

    ''' <summary>
    ''' Each tick lowers opacity by 0.01, so from full opacity the form needs about 100 ticks to
    ''' reach zero. The timer then stops and the form is disposed.
    ''' </summary>
    Private Sub tmrExit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrExit.Tick
        Opacity = Opacity - 0.01
        If Opacity = 0.0 Then
            tmrExit.Enabled = False
            Dispose()
        End If
    End Sub

    Public Sub CheckForExistingInstance()
        ' The count includes this process, so more than one means another copy with the same
        ' process name is running. Under Mono another copy goes by the runtime's name, and its
        ' command line is what names this program.
        Dim intCopies As Integer = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length
        ' /proc/<id>/cmdline holds NUL-separated arguments. A runtime process counts as a copy
        ' when any argument's file name equals this executable's file name.
        For Each prcRuntime As Process In Process.GetProcessesByName("mono-sgen")
            If File.Exists("/proc/" & prcRuntime.Id & "/cmdline") AndAlso Array.Exists(File.ReadAllText("/proc/" & prcRuntime.Id & "/cmdline").Split(Chr(0)), Function(strArg) Path.GetFileName(strArg) = Path.GetFileName(Application.ExecutablePath)) Then intCopies += 1
        Next
        ' End stops the whole process straight after the warning, so this check must run before
        ' any work needs saving.
        If intCopies > 1 Then
            MessageBox.Show("AudioWASP is already running. You cannot have more than one instance open at a time. " + Chr(13) + Chr(10) + _
            "Check back often at updates.example for updates.", "Multiple Instances Forbidden", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End If
    End Sub

    Private Sub mnuOpenSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSync.Click

        ' The sync file is read only after the dialog returns OK and the chosen file still exists.
        If dlgOpenWasp.ShowDialog() = DialogResult.OK AndAlso File.Exists(dlgOpenWasp.FileName) Then
            Dim fsWaspFile As System.IO.StreamReader = File.OpenText(dlgOpenWasp.FileName)
            Dim strFields(3) As String 'Initializing this to prevent error of the array being zero... doesn't seem to matter in code though.
            Dim strLineIn As String

            'Open lyrics file if need be
            strLineIn = fsWaspFile.ReadLine
            ' The first line holds "audio path|lyrics path"; an empty or missing field is an empty
            ' name. Each later line fills the list: fields 0 and 1 go to columns 0 and 1, field 2
            ' goes to column 3, and column 2 is derived.
            strFields = (strLineIn & "|").Split("|")
            If File.Exists(strFields(0)) Then
                wmpPlayer.settings.autoStart = False
                wmpPlayer.URL = strFields(0)
                wmpPlayer.newMedia(wmpPlayer.URL.ToString)
                ' Spins on the UI thread until the player reports ready. No events are handled
                ' meanwhile, and the loop has no exit other than that state.
                Do
                Loop Until wmpPlayer.playState = WMPPlayState.wmppsReady
                Dim wmpTempMedia As IWMPMedia = wmpPlayer.newMedia(strFields(0))
                wmpPlayer.currentMedia = wmpTempMedia
                ' Media duration is in seconds and is kept in milliseconds, so 3.5 s becomes 3500.
                audioDuration = CType(wmpPlayer.currentMedia.duration * 1000, Integer)
                lblAudioDuration2.Text = wmpPlayer.currentMedia.durationString
                initPlayer()
                txtAudioFile.Text = strFields(0)
            Else
                MessageBox.Show("The Audio file no longer exists. You will have to locate it and open it manually." + vbCrLf + _
                "This could be because you are not working on the same computer or the file has been erased or renamed...", "Audio File Does Not Exist", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1)
            End If
            ' A missing lyrics file only warns. The audio part above and the list below still load
            ' independently.
            If File.Exists(strFields(1)) Then
                Dim fsLyricsFile As System.IO.StreamReader = File.OpenText(strFields(1))
                rtxLyrics.Text = fsLyricsFile.ReadToEnd
                fsLyricsFile.Close()
                txtLyricsFileName.Text = strFields(1)
                rtxLyrics.Focus()
            Else
                MessageBox.Show("The lyrics/text file no longer exists. You will have to locate it and open it manually." + vbCrLf + _
                "This could be because you are not working on the same computer or the file has been erased or renamed...", "Lyrics File Does Not Exist", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1)
            End If
            Dim oneListItem As New ListViewItem
            Dim strOneItem(4) As String
            strLineIn = fsWaspFile.ReadLine
            lvwSyncView.Items.Clear()
            ' Reading stops at the first empty line or at end of file, since ReadLine's Nothing
            ' compares equal to "" here. Each data line needs at least three fields, or the
            ' indexing below throws.
            Do While strLineIn <> ""
                strFields = strLineIn.Split("|")
                strOneItem(0) = strFields(0)
                strOneItem(1) = strFields(1)
                strOneItem(3) = strFields(2)
                ' InStr returns 2 when field 2 has "leep" from its second character, for example
                ' "Sleep" in any case. Those rows get a blank text column. Every other row gets
                ' getFollowingTextForList(field 1, 50).
                If InStr(1, strOneItem(3), "leep", CompareMethod.Text) <> 2 Then
                    strOneItem(2) = getFollowingTextForList(strFields(1), 50)
                Else
                    strOneItem(2) = " "
                End If
                oneListItem = New ListViewItem(strOneItem)
                lvwSyncView.Items.Add(oneListItem)
                strLineIn = fsWaspFile.ReadLine
            Loop
            fsWaspFile.Close()
        End If
    End Sub

    Private Sub mnuHelpIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpIndex.Click
        ' Mono's shell execute does not reach the system's opener, so there the page goes to xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", """" & Path.GetFullPath(Application.StartupPath + "\Documentation\index.htm") & """")
        Else
            System.Diagnostics.Process.Start(Application.StartupPath + "\Documentation\index.htm")
        End If
    End Sub

    ''' <summary>
    ''' Starts Internet Explorer from its Program Files path with a file URL to Control-play.gif in
    ''' the preview folder. A failed start is reported in a message box.
    ''' </summary>
    Private Sub mnuOpenHtmlPreviewFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenHtmlPreviewFolder.Click

        Dim processTarget As String = Environment.ExpandEnvironmentVariables("%ProgramFiles%\Internet Explorer\iexplore.exe")
        Dim argument As String = "file:\\\" & Application.StartupPath & "\AudioWASPHtml\HtmlPreview\Control-play.gif"
        Try
            Process.Start(processTarget, argument)
        Catch ex As Exception
            MsgBox("We encountered an error: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Appends a dot and the lowercase extension unless the name already ends with it, compared
    ''' without regard to case. Mid is 1-based, so starting at Length - intExtensionLength lands on
    ''' the dot: "song.rt" (7 chars, length 2) gives Mid from 5, ".rt", and is kept. A name too
    ''' short for that start makes Mid throw. The exception is swallowed, the suffix stays empty and
    ''' the extension is added, so "rt" becomes "rt.rt".
    ''' </summary>
    Private Function fnStrVerifyExtension(ByVal strFileName As String, ByVal strFileExtension As String, _
    ByVal intExtensionLength As Integer) As String
        Dim strSuffix As String = ""
        Try
            strSuffix = Mid(strFileName, strFileName.Length - intExtensionLength, strFileName.Length).ToLower
        Catch ex As Exception

        End Try
        If strSuffix <> "." & strFileExtension.ToLower Then
            strFileName = strFileName & "." & strFileExtension.ToLower
        End If
        Return strFileName
    End Function

    ''' <summary>
    ''' The name is normalized to end in .rt before it is pushed into rpRealCustom and rpRealUse.
    ''' </summary>
    Private Sub txtRealTextTarget_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealTextTarget.LostFocus
        If txtRealTextTarget.Text <> fnStrVerifyExtension(txtRealTextTarget.Text, "rt", 2) Then
            txtRealTextTarget.Text = fnStrVerifyExtension(txtRealTextTarget.Text, "rt", 2)
        End If
        subSetRealTextFileName()
    End Sub

    ''' <summary>
    ''' Same normalization with .smil, then the SMIL name is pushed to both objects.
    ''' </summary>
    Private Sub txtRealSmilTarget_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealSmilTarget.LostFocus
        If txtRealSmilTarget.Text <> fnStrVerifyExtension(txtRealSmilTarget.Text, "smil", 4) Then
            txtRealSmilTarget.Text = fnStrVerifyExtension(txtRealSmilTarget.Text, "smil", 4)
        End If
        subSetRealSmilFileName()
    End Sub

    Private Sub txtRealAudioTarget_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealAudioTarget.LostFocus
        subSetRealAudioFileName()
    End Sub

    Private Sub chkRealSmilTarget_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealSmilTarget.CheckedChanged
        subSetRealSmilFileName()
    End Sub

    Private Sub subSetRealSmilFileName()
        ' A checked target is used only if it has at least 6 characters, the length of "a.smil".
        ' Otherwise both objects take the source path from txtRealSrc. Both objects always end up
        ' with the same value.
        If chkRealSmilTarget.Checked = True And txtRealSmilTarget.Text.Length >= 6 Then
            rpRealCustom.strSrc = txtRealSmilTarget.Text
            rpRealUse.strSrc = rpRealCustom.strSrc
        Else
            rpRealCustom.strSrc = txtRealSrc.Text
            rpRealUse.strSrc = rpRealCustom.strSrc
        End If
    End Sub

    Private Sub chkRealAudioTarget_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealAudioTarget.CheckedChanged
        subSetRealAudioFileName()
    End Sub

    Private Sub subSetRealAudioFileName()
        ' Audio and RealText targets need at least 4 characters; shorter or unchecked targets fall
        ' back to their source text boxes.
        If chkRealAudioTarget.Checked = True And txtRealAudioTarget.Text.Length >= 4 Then
            rpRealCustom.strAudioSrc = txtRealAudioTarget.Text
            rpRealUse.strAudioSrc = rpRealCustom.strAudioSrc
        Else
            rpRealCustom.strAudioSrc = txtRealAudioSrc.Text
            rpRealUse.strAudioSrc = rpRealCustom.strAudioSrc
        End If
    End Sub

    Private Sub chkRealTextTarget_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTextTarget.CheckedChanged
        subSetRealTextFileName()
    End Sub

    Private Sub subSetRealTextFileName()
        If chkRealTextTarget.Checked = True And txtRealTextTarget.Text.Length >= 4 Then
            rpRealCustom.strRealTextSrc = txtRealTextTarget.Text
            rpRealUse.strRealTextSrc = rpRealCustom.strRealTextSrc
        Else
            rpRealCustom.strRealTextSrc = txtRealRealTextSrc.Text
            rpRealUse.strRealTextSrc = rpRealCustom.strRealTextSrc
        End If
    End Sub

    Private Sub txtRealSmilTarget_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealSmilTarget.TextChanged

    End Sub
End Class
