''' <summary>
''' One test a job of shared/JOBS.md, through the form as the program joins it.
''' </summary>
<TestFixture>
Public Class JobTests
    Inherits FormTest

    ''' <summary>
    ''' Character indices the click tests rely on: "hello" is 0-4, "world" 6-10, the line feed 11,
    ''' "sing" 12-15, "along" 17-21 and "now" 23-25, for a length of 26.
    ''' </summary>
    Friend Const Lyrics As String = "hello world" & vbLf & "sing along now"

    <Test>
    Public Sub J01_StartShowsTheMainWindowWithBothWorkTabs()
        ' At start-up, before any audio is opened, the window must show its title and the two work
        ' tabs in order, and play must be disabled.
        Assert.That(frm.Visible And frm.Text = "Audio WASP")
        Assert.That(frm.tabWorkSpace.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text), [Is].EqualTo({"Audio Sync", "Web Publish"}))
        Assert.That(frm.btnPlaya.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub J01_ASecondCopySaysItIsAlreadyRunningAndQuits()
        ' The path is quoted so that a start-up folder with spaces stays one argument to mono.
        Dim strExe As String = """" & Startup("WASP.exe") & """"
        Dim prcFirst As Process = Process.Start("mono", strExe)
        Try
            ' The wait gives the first copy time to come up, so that the second one finds it
            ' running.
            Threading.Thread.Sleep(4000)
            Dim prcSecond As Process = Process.Start("mono", strExe)
            ' With --sync, xdotool waits until a window of that title appears and then presses
            ' Return in it; exit code 0 means the window was found.
            Dim prcFind As Process = Process.Start("xdotool", "search --sync --name ""Multiple Instances Forbidden"" key --window %1 Return")
            Assert.That(prcFind.WaitForExit(30000) AndAlso prcFind.ExitCode = 0, "no ""already running"" message")
            Assert.That(prcSecond.WaitForExit(10000), "the second copy did not quit")
            ' Only the second copy may quit; the first must keep running after the message.
            Assert.That(prcFirst.HasExited, [Is].False)
        Finally
            ' The first copy is killed here even when an assertion fails, so that no stray
            ' instance is left for later tests.
            If Not prcFirst.HasExited Then prcFirst.Kill()
        End Try
    End Sub

    <Test>
    Public Sub J02_OpenAudioLoadsItsNameLengthAndSeekBar()
        ' A 75 s file gives the expected "01:15" duration and a seek bar of 75000, because the bar
        ' counts milliseconds.
        Dim strWav As String = MakeWav(75)
        OpenAudio(strWav)
        Assert.That(frm.txtAudioFile.Text, [Is].EqualTo(strWav))
        Assert.That(frm.lblAudioDuration2.Text, [Is].EqualTo("01:15"))
        Assert.That(frm.trkAudioPosition.Maximum, [Is].EqualTo(75000))
        Assert.That(frm.btnPlaya.Enabled And frm.btnPlus10b.Enabled And frm.btnMutea.Enabled)
    End Sub

    <Test>
    Public Sub J03_TransportMovesThePlayer()
        OpenAudio(MakeWav(30))
        ' The transport steps below are read back through this player handle, in seconds, and
        ' through the seek bar, in milliseconds.
        Dim ctl = frm.wmpPlayer.Ctlcontrols
        Click(frm.btnPlayb)
        ' Polling is needed because the seek bar follows playback only as the form's timer ticks.
        Assert.That(WaitFor(Function() frm.trkAudioPosition.Value > 0), "the seek bar does not follow the playing position")
        Assert.That(frm.lblAudioPosition2.Text, Does.EndWith(" s").And.Not.StartWith("00:00:00 s"))
        ' Each position box must be at least one font line tall, or its text would be clipped.
        Assert.That({frm.lblAudioPosition2, frm.lblAudioPosition3}.Select(Function(l) l.ClientSize.Height), Has.All.AtLeast(frm.lblAudioPosition2.Font.Height), "a position box has no room for its line")
        Click(frm.btnPauseb)
        Seek(10000)
        ' Seeking to 10000 ms on the bar must put the player at 10.0 s.
        Assert.That(ctl.currentPosition, [Is].EqualTo(10.0))
        Click(frm.btnPlus5b)
        Click(frm.btnMinus2b)
        ' From 10 s, +5 and then -2 must land at 13 s, and the label must show "00:00:13 s".
        Assert.That(ctl.currentPosition, [Is].EqualTo(13.0))
        Assert.That(frm.lblAudioPosition3.Text, [Is].EqualTo("00:00:13 s"))
        Click(frm.btnEndb)
        ' End on a 30 s file must park at 29.99 s, which is 29990 on the bar; the tolerance
        ' absorbs floating-point error.
        Assert.That({ctl.currentPosition, frm.trkAudioPosition.Value}, [Is].EqualTo({29.99, 29990}).Within(0.000001))
        Click(frm.btnStarta)
        Assert.That(ctl.currentPosition, [Is].EqualTo(0.0))
        ' The review button halves the rate and cue doubles it, while a click on the rate label
        ' must bring the rate back to 1.0.
        Click(frm.btnFastReviewa)
        Assert.That(frm.wmpPlayer.settings.rate, [Is].EqualTo(0.5))
        Assert.That(frm.lblRate.Text, [Is].EqualTo("0.50"))
        Click(frm.btnFastCueb)
        Assert.That(frm.wmpPlayer.settings.rate, [Is].EqualTo(2.0))
        Raise(frm.lblRatea, "OnClick", EventArgs.Empty)
        Assert.That(frm.wmpPlayer.settings.rate, [Is].EqualTo(1.0))
        frm.trkVolumea.Value = 40
        Raise(frm.trkVolumea, "OnScroll", EventArgs.Empty)
        Assert.That(frm.wmpPlayer.settings.volume, [Is].EqualTo(40))
        Raise(frm.lblVolumea, "OnClick", EventArgs.Empty)
        ' A click on the volume label resets the volume to 88, not to the maximum.
        Assert.That(frm.wmpPlayer.settings.volume, [Is].EqualTo(88))
        frm.trkBalancea.Value = -50
        Raise(frm.trkBalancea, "OnScroll", EventArgs.Empty)
        Assert.That(frm.wmpPlayer.settings.balance, [Is].EqualTo(-50))
        Raise(frm.lblBalancea, "OnClick", EventArgs.Empty)
        ' A click on the balance label must show the centred value "0" after the earlier -50.
        Assert.That(frm.lblBalance.Text, [Is].EqualTo("0"))
        Click(frm.btnMutea)
        Assert.That(frm.wmpPlayer.settings.mute)
        Click(frm.btnStopa)
        Assert.That(ctl.currentPosition, [Is].EqualTo(0.0))
        ' Stop differs from pause: it rewinds to 0, re-enables play, disables stop and turns the
        ' position timer off.
        Assert.That(frm.btnPlaya.Enabled And Not frm.btnStopa.Enabled And Not frm.tmrAudio.Enabled)
    End Sub

    <Test>
    Public Sub J03_PlaybackStopsAtTheEnd()
        OpenAudio(MakeWav(2))
        ' Seeking to 1.8 s of a 2 s file leaves about 0.2 s to play, so the timer should stop well
        ' inside WaitFor's 5 s limit.
        Seek(1800)
        Click(frm.btnPlaya)
        Assert.That(WaitFor(Function() Not frm.tmrAudio.Enabled), "playback did not stop at the end")
        Assert.That(frm.btnPlaya.Enabled And Not frm.btnPauseb.Enabled)
    End Sub

    <Test>
    Public Sub J04_OpenLyricsShowsTheTextAndItsPath()
        Dim strPath As String = MakeLyrics(Lyrics)
        ' The answer is armed before the click because the file dialog is modal and PerformClick
        ' returns only after it closes.
        Answer("Open", strPath)
        frm.mnuOpenLyrics.PerformClick()
        Assert.That(frm.rtxLyrics.Text, [Is].EqualTo(Lyrics))
        Assert.That(frm.txtLyricsFileName.Text, [Is].EqualTo(strPath))
    End Sub

    <Test>
    Public Sub J05_ClicksRecordTimedRowsOfEveryType()
        ' Clicks at 8 and 13 fall inside "world" and "sing", so the rows record those words' start
        ' indices 06 and 12.
        Record(Lyrics, {1500, 2500}, {8, 13})
        Click(frm.btnTitleMode)
        Seek(3000)
        ClickLyrics(0)
        ' After a title row, the Shift and Ctrl key-downs must leave persisting titles unticked,
        ' so the 04000 row has no "[ Persisting Titles... ]" suffix.
        Raise(frm.rtxLyrics, "OnKeyDown", New KeyEventArgs(Keys.ShiftKey Or Keys.Shift))
        Raise(frm.rtxLyrics, "OnKeyDown", New KeyEventArgs(Keys.ControlKey Or Keys.Control))
        Assert.That(frm.chkPersistTitles.Checked, [Is].False)
        Seek(3500)
        frm.rtxLyrics.SelectionStart = 20
        ' A key press records a Sleep row at the start of the word under the caret, with a blank
        ' text column; index 20 lies in "along", which starts at 17.
        Raise(frm.rtxLyrics, "OnKeyPress", New KeyPressEventArgs("z"c))
        Seek(4000)
        ClickLyrics(20)
        ' In each row, time is zero-padded to five digits and the position to two, and a line feed
        ' in the text shows as "LINE BREAK".
        Assert.That(Rows(), [Is].EqualTo({
            "01500|06|world LINE BREAK sing along now|Text  [ Persisting Titles... ]",
            "02500|12|sing along now|Text  [ Persisting Titles... ]",
            "03000|01|hello world LINE BREAK sing along now|Title [ Persisting Titles... ]",
            "03500|17| |Sleep",
            "04000|17|along now|Text  "}))
    End Sub

    <Test>
    Public Sub J06_TheListSortsDeselectsAndClears()
        Record(Lyrics, {2500, 1500, 4000}, {13, 8, 20})
        ' The first click on the time column sorts it ascending, and the second click reverses it.
        Raise(frm.lvwSyncView, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.That(Rows().Select(Function(r) r.Substring(0, 5)), [Is].EqualTo({"01500", "02500", "04000"}))
        Raise(frm.lvwSyncView, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.That(Rows().Select(Function(r) r.Substring(0, 5)), [Is].EqualTo({"04000", "02500", "01500"}))
        ' After the descending sort, rows 0 and 1 are 04000 and 02500, so clearing the selection
        ' must leave only 01500.
        frm.lvwSyncView.Items(0).Selected = True
        frm.lvwSyncView.Items(1).Selected = True
        Click(frm.btnListToggleDeSelectAll)
        Assert.That(frm.lvwSyncView.SelectedItems.Count, [Is].EqualTo(0))
        frm.lvwSyncView.Items(0).Selected = True
        frm.lvwSyncView.Items(1).Selected = True
        Click(frm.btnListClearSelected)
        Assert.That(Rows().Select(Function(r) r.Substring(0, 5)), [Is].EqualTo({"01500"}))
        ' Clear All asks for confirmation first; "No" must keep the list, and only "Yes" empties
        ' it.
        Answer("No")
        Click(frm.btnListClearAll)
        Assert.That(frm.lvwSyncView.Items.Count, [Is].EqualTo(1))
        Answer("Yes")
        Click(frm.btnListClearAll)
        Assert.That(frm.lvwSyncView.Items.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub J07_SyncTextViewShowsTheCaptionOfThePlayingPosition()
        Record(Lyrics, {1000, 2000}, {8, 13})
        frm.chkSyncText.Checked = True
        Seek(1200)
        Click(frm.btnPlaya)
        ' The caption for the 1000 ms row runs from its word start 6 to the next row's start 12,
        ' so the view must end with "world".
        Assert.That(WaitFor(Function() frm.rtxSyncView.Text.StartsWith("Text (with title):")), "the sync view shows: " & frm.rtxSyncView.Text)
        Assert.That(frm.rtxSyncView.Text, Does.EndWith("world"))
    End Sub

    <Test>
    Public Sub J08_CreateSyncBuildsAndWritesTheThreeCaptionFormats()
        Record(Lyrics, {1000, 2000}, {8, 13})
        ' Index 1 selects the RealPlayer template, whose defaults are checked in J11.
        frm.lbxChoosePlayer.SelectedIndex = 1
        ' The preview copy is deleted first, so its presence afterwards proves that Create Sync
        ' wrote it.
        File.Delete(Startup("AudioWASPHtml/HtmlPreview/RealText.rt"))
        Click(frm.btnCreateSync)
        Assert.That(frm.rtxSami.Text, Does.StartWith("<SAMI>").And.Contain("<sync start=""2000"">").And.Contain(vbTab & "<p class=""encc"">sing along now"))
        ' The QuickTime text must start at the first row, [00:00:01], and end at the 12 s song
        ' length, [00:00:12].
        Assert.That(frm.rtxQuickTimeText.Text, Does.StartWith("{QTtext}").And.Contain("[00:00:01]").And.Contain("[00:00:12]"))
        ' The RealText window takes its width and height from the caption region defaults, 350 by
        ' 90, and its duration from the song length.
        Assert.That(frm.rtxRealText.Text, Does.StartWith("<window bgcolor=""#808080"" wordwrap=""True"" duration=""00:00:12"" width=""350"" height=""90""").And.Contain("<time begin=""00:00:02""/><clear/>"))
        Assert.That(File.ReadAllText(Startup("AudioWASPtmp/Sami.smi")), Does.Contain("sing along now"))
        Assert.That(File.ReadAllText(Startup("AudioWASPtmp/QuickTimeText.txt")), Does.Contain("[00:00:12]"))
        Dim strRealText As String = File.ReadAllText(Startup("AudioWASPtmp/RealText.rt"))
        Assert.That(strRealText, Does.Contain("<time begin=""00:00:02""/>"))
        Assert.That(File.ReadAllText(Startup("AudioWASPHtml/HtmlPreview/RealText.rt")), [Is].EqualTo(strRealText))
        File.Delete(Startup("AudioWASPHtml/HtmlPreview/RealText.rt"))
        ' Unticking the RealText source asks a question; "Yes" must copy the generated captions
        ' back into the preview folder.
        Answer("Yes")
        frm.chkRealRealTextSrc.Checked = False
        Assert.That(File.ReadAllText(Startup("AudioWASPHtml/HtmlPreview/RealText.rt")), [Is].EqualTo(strRealText), "unticking the RealText source does not copy the captions to the preview")
    End Sub

    <Test>
    Public Sub J09_SaveWritesTheProjectFile()
        Record(Lyrics, {2500, 1500}, {13, 8})
        Dim strWasp As String = Path.Combine(strDir, "song.wasp")
        Answer("Save", strWasp)
        frm.mnuSaveSync.PerformClick()
        ' The project file holds a header line of audio path, lyrics path and AudioWASP, then one
        ' time|position|type row per sync point, and a blank line at the end. The 1500 row comes
        ' first although it was recorded second, and saved times lose their zero padding.
        Assert.That(File.ReadAllText(strWasp), [Is].EqualTo(frm.txtAudioFile.Text & "|" & frm.txtLyricsFileName.Text & "|AudioWASP" & vbNewLine &
            "1500|06|Text  [ Persisting Titles... ]" & vbNewLine & "2500|12|Text  [ Persisting Titles... ]" & vbNewLine & Environment.NewLine))
        ' After a save, the window title becomes the path written.
        Assert.That(frm.Text, [Is].EqualTo(strWasp))
    End Sub

    <Test>
    Public Sub J10_OpenBringsBackAudioLyricsAndRows()
        Dim strWav As String = MakeWav(12)
        ' Saved rows carry no text column; on opening, the text is rebuilt from the lyrics at each
        ' position.
        OpenProject(strWav, Lyrics, "01500|06|Title [ Persisting Titles... ]", "02500|17|Sleep")
        Assert.That(frm.txtAudioFile.Text, [Is].EqualTo(strWav))
        Assert.That(frm.lblAudioDuration2.Text, [Is].EqualTo("00:12"))
        Assert.That(frm.rtxLyrics.Text, [Is].EqualTo(Lyrics))
        Assert.That(frm.txtLyricsFileName.Text, [Is].EqualTo(Path.Combine(strDir, "lyrics.txt")))
        Assert.That(Rows(), [Is].EqualTo({"01500|06|world LINE BREAK sing along now|Title [ Persisting Titles... ]", "02500|17| |Sleep"}))
    End Sub

    <Test>
    Public Sub J11_ChoosingTheTemplateFillsTheDefaultsAndShowsItsPage()
        frm.lbxChoosePlayer.SelectedIndex = 1
        ' These are the values the template fills in when it is chosen, before any edit.
        Assert.That({frm.txtRealID.Text, frm.txtRealName.Text, frm.txtRealConsole.Text, frm.cbxRealType.Text, frm.cbxRealControls.Text}, [Is].EqualTo({"AudioWaspRealPlayer", "AudioWaspRealPlayer", "AudioWaspConsole", "audio/x-pn-realaudio-plugin", "ImageWindow"}))
        Assert.That({frm.cbxRealBackgroundcolor.Text, frm.cbxRealMediaBackgroundcolor.Text, frm.cbxRealTitleColor.Text, frm.cbxRealTextColor.Text, frm.cbxRealTitleFontFace.Text, frm.cbxRealTextFontFace.Text}, [Is].EqualTo({"#000000", "#808080", "#FFFFFF", "#FFFFFF", "Arial", "Arial"}))
        Assert.That({frm.c1nudRealWidth.Value, frm.c1nudRealHeight.Value, frm.c1nudRealWidthCaptionRegion.Value, frm.c1nudRealHeightCaptionRegion.Value, frm.c1nudRealTitleSize.Value, frm.c1nudRealTextSize.Value, frm.c1nudRealNumLoop.Value}, [Is].EqualTo({360, 100, 350, 90, 5, 3, 1}))
        Assert.That({frm.btnRealAutostart.Text, frm.btnRealNologo.Text, frm.btnRealNojava.Text, frm.btnRealCenter.Text, frm.btnRealMaintainaspect.Text, frm.btnRealWordwrap.Text, frm.btnRealLoop.Text}, [Is].EqualTo({"False", "True", "False", "False", "True", "True", "False"}))
        ' The default audio source is built with a backslash separator, unlike the Path.Combine
        ' paths used elsewhere.
        Assert.That(frm.txtRealAudioSrc.Text, [Is].EqualTo(Application.StartupPath & "\AudioWASPHtml\RealPlayer\RealPlayerTemplate01.MP3"))
        Assert.That(frm.axbChoosePlayerPreview.Controls(0).Text, Does.Contain("<title>RealPlayer Template 01</title>"))
    End Sub

    <Test>
    Public Sub J12_EditedPropertiesReachTheGeneratedPage()
        frm.lbxChoosePlayer.SelectedIndex = 1
        frm.txtRealID.Text = "MyPlayer"
        frm.cbxRealType.Text = "audio/x-pn-realaudio"
        Click(frm.btnRealAutostart)
        ' "400.4" is typed, but the page must get the rounded 400 once the box is left.
        frm.c1nudRealWidth.Text = "400.4"
        Leave(frm.c1nudRealWidth)
        frm.txtRealConsole.Text = "MyConsole"
        frm.chkRealConsole.Checked = False
        frm.cbxRealTitleFontFace.Text = "Verdana"
        Click(frm.btnGenerateLocalHtml)
        ' The ID takes the edited value, while NAME keeps its default because it was not edited.
        Assert.That(frm.rtxHtml.Text, Does.Contain("<OBJECT ID=""MyPlayer"" NAME=""AudioWaspRealPlayer"" CLASSID=""clsid:CFCDAA03-8BE4-11cf-B84B-0020AFBBCCFA"" WIDTH=""400"" HEIGHT=""100"">"))
        Assert.That(frm.rtxHtml.Text, Does.Contain("""TYPE"" VALUE=""audio/x-pn-realaudio""").And.Contain("""AUTOSTART"" VALUE=""True""").And.Contain("""CONSOLE"" VALUE=""AudioWaspConsole"""))
        Assert.That(frm.c1nudRealWidth.Text, [Is].EqualTo("400"))
        Assert.That(frm.txtRealConsole.Text, [Is].EqualTo("AudioWaspConsole"))
        Assert.That(RealUse().strTitleFontFace, [Is].EqualTo("Verdana"))
    End Sub

    <Test>
    Public Sub J13_GenerateWritesThePlayerPageAndSmilBesideTheMedia()
        OpenAudio(MakeWav(12))
        frm.lbxChoosePlayer.SelectedIndex = 1
        Click(frm.btnCreateSync)
        Click(frm.btnGenerateLocalHtml)
        Dim strPreview As String = Startup("AudioWASPHtml/HtmlPreview/")
        ' The page refers to the SMIL file by bare name, so the media must be written beside it in
        ' the preview folder.
        Assert.That(frm.rtxHtml.Text, Does.Contain("<PARAM NAME=""SRC"" VALUE=""AudioWASPRealSmil.smil"">"))
        Assert.That(File.ReadAllText(strPreview & "AudioWASPRealHtml.htm"), Does.Contain("<PARAM NAME=""SRC"" VALUE=""AudioWASPRealSmil.smil"">"))
        Assert.That(frm.rtxSmil.Text, Does.Contain("<textstream src=""RealText.rt""").And.Contain("<audio src=""song12.wav"""))
        Assert.That(Directory.GetFiles(strPreview).Select(Function(f) Path.GetFileName(f)), Has.Member("AudioWASPRealSmil.smil"))
        Assert.That(File.ReadAllText(strPreview & "AudioWASPRealSmil.smil"), Does.Contain("<audio src=""song12.wav"""))
        ' Generating must copy the audio and the RealText file into the preview folder next to the
        ' page.
        Assert.That(File.Exists(strPreview & "song12.wav") And File.Exists(strPreview & "RealText.rt"))
        Assert.That(frm.axbPlayerHtml.Controls(0).Text, Does.Contain("<PARAM NAME=""SRC"" VALUE=""AudioWASPRealSmil.smil"">"))
        ' The URL has no trailing slash, so a "/" must be put between it and each file name.
        frm.txtWebUrl.Text = "http://media.example/songs"
        Click(frm.btnGenerateWebHtml)
        Assert.That(frm.rtxSmil.Text, Does.Contain("<textstream src=""http://media.example/songs/RealText.rt""").And.Contain("<audio src=""http://media.example/songs/song12.wav"""))
    End Sub

    <Test>
    Public Sub J14_SaveButtonsWriteTheirTabs()
        frm.lbxChoosePlayer.SelectedIndex = 1
        Click(frm.btnGenerateLocalHtml)
        frm.rtxSami.Text = "sami"
        frm.rtxQuickTimeText.Text = "quicktime"
        frm.rtxRealText.Text = "realtext"
        frm.chkRealSmilTarget.Checked = True
        frm.txtRealSmilTarget.Text = "mine.smil"
        frm.chkRealTextTarget.Checked = True
        ' The tuple items are the button, the box it saves, the file name to type, the name the
        ' dialog should offer (blank when unchecked) and the dialog's title.
        For Each tpl In {Tuple.Create(frm.btnSaveHtml, frm.rtxHtml, "page.htm", "", "Save HTML"), Tuple.Create(frm.btnSaveSmil, frm.rtxSmil, "out.smil", "mine.smil", "Save SMIL File"),
                         Tuple.Create(frm.btnSaveRealText, frm.rtxRealText, "out.rt", "RealText.rt", "Save RealText File"), Tuple.Create(frm.btnSaveSami, frm.rtxSami, "out.smi", "", "Save SAMI file"),
                         Tuple.Create(frm.btnSaveQuickTimeText, frm.rtxQuickTimeText, "out.txt", "", "Save QuickTime Text")}
            Dim strPath As String = Path.Combine(strDir, tpl.Item3)
            Answer("Save", strPath)
            Click(tpl.Item1)
            ' Each saved file must be the box text followed by a single newline.
            Assert.That(File.ReadAllText(strPath), [Is].EqualTo(tpl.Item2.Text & Environment.NewLine), tpl.Item3)
            Assert.That(frm.Text, [Is].EqualTo(strPath))
            Assert.That(strAnswered.Last(), [Is].EqualTo(tpl.Item5))
            ' With the targets ticked, the SMIL dialog must offer the typed target, and the
            ' RealText dialog its default name.
            If tpl.Item4 <> "" Then Assert.That(strOffered, [Is].EqualTo(tpl.Item4))
        Next
    End Sub

    <Test>
    Public Sub J15_OpenButtonsPickTheRealSourceFiles()
        frm.lbxChoosePlayer.SelectedIndex = 1
        Dim strWav As String = MakeWav(3)
        Answer("Open", strWav)
        Click(frm.btnOpenRealAudioSrc)
        Assert.That(frm.txtRealAudioSrc.Text, [Is].EqualTo(strWav))
        ' The chosen file must reach both the text box and the settings in use.
        Assert.That(RealUse().strAudioSrc, [Is].EqualTo(strWav))
        Dim strRt As String = Path.Combine(strDir, "captions.rt")
        File.WriteAllText(strRt, "<window/>")
        Answer("Open", strRt)
        Click(frm.btnOpenRealRealTextSrc)
        Assert.That(RealUse().strRealTextSrc, [Is].EqualTo(strRt))
    End Sub

    <Test>
    Public Sub J16_HelpIndexGoesToTheSystemsOpener()
        Dim strOpened As String = Path.Combine(strDir, "opened")
        ' This fake opener writes its first argument to a file, so the test sees what help handed
        ' to xdg-open without launching a browser.
        File.WriteAllText(Path.Combine(strDir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & strOpened & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(strDir, "xdg-open")).WaitForExit()
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting the test folder first on PATH makes the fake opener win over any real one.
        Environment.SetEnvironmentVariable("PATH", strDir & ":" & strPath)
        Try
            frm.mnuHelpIndex.PerformClick()
            Assert.That(WaitFor(Function() File.Exists(strOpened)), "nothing was handed to xdg-open")
            Assert.That(File.ReadAllText(strOpened).Trim(), [Is].EqualTo(Startup("Documentation/index.htm")))
        Finally
            ' PATH is restored even on failure, so that later tests do not run the fake opener.
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
    End Sub

    <Test>
    Public Sub J17_ExitFadesTheWindowOutAndClosesIt()
        frm.mnuExit.PerformClick()
        ' The fade shows up as opacity below 1.0 before the window is disposed.
        Assert.That(WaitFor(Function() frm.Opacity < 1.0), "the window does not fade")
        ' A 10 s limit is allowed because the fade takes time before the close.
        Assert.That(WaitFor(Function() frm.IsDisposed, 10), "the window does not close")
    End Sub
End Class
