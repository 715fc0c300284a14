''' <summary>
''' The rules the jobs rest on, and the harmless mistakes their code checks for.
''' </summary>
<TestFixture>
Public Class RuleTests
    Inherits FormTest

    ''' <summary>
    ''' Word starts are 0 for Intro, then 6, 9, 12, 15 and 18, which are the positions the project
    ''' rows below use.
    ''' </summary>
    Private Const Words As String = "Intro aa bb cc dd ee"

    <Test>
    Public Sub ClicksOnWordEdgesRecordTheWordStartAndWhatFollows()
        ' Index 0 shows as 01, a click on the space at 5 takes the following word at 06, and a
        ' click at the end (26) falls back to the last word, "now" at 23.
        Record(JobTests.Lyrics, {500, 600, 700, 800}, {0, 5, 12, 26})
        Assert.That(Rows(), [Is].EqualTo({
            "00500|01|hello world LINE BREAK sing along now|Text  [ Persisting Titles... ]",
            "00600|06|world LINE BREAK sing along now|Text  [ Persisting Titles... ]",
            "00700|12|sing along now|Text  [ Persisting Titles... ]",
            "00800|23|now|Text  [ Persisting Titles... ]"}))
    End Sub

    <Test>
    Public Sub CaptionsCarryPersistingTitlesBlankSleepsAndShowOtherTitlesOnce()
        ' Title rows and Sleep rows do not end a text span: the 2000 text runs to the cc row at 12
        ' and gives "aa bb". The persisting "Intro" is carried to each text row, and the
        ' non-persisting "dd" is shown once, with the next text.
        OpenProject(MakeWav(12), Words, "1000|01|Title [ Persisting Titles... ]", "2000|06|Text  [ Persisting Titles... ]", "3000|09|Sleep",
                    "4000|12|Text  [ Persisting Titles... ]", "5000|15|Title ", "6000|18|Text  ")
        Click(frm.btnCreateSync)
        Dim strSami As String = File.ReadAllText(Startup("AudioWASPtmp/Sami.smi"))
        Dim fnSync As Func(Of Integer, String, String, String) = Function(intMs, strTitle, strText) "<sync start=""" & intMs & """>" & vbCrLf &
            vbTab & "<p class=""encc"" id=""source"">" & strTitle & vbCrLf & vbTab & "</p>" & vbCrLf & vbTab & "<p class=""encc"">" & strText & vbCrLf & vbTab & "</p>" & vbCrLf & "</sync>"
        Assert.That(strSami, Does.Contain(fnSync(2000, "Intro", "aa bb")).And.Contain(fnSync(3000, "&nbsp; ", "&nbsp; ")).And.Contain(fnSync(4000, "Intro", "cc")).And.Contain(fnSync(6000, "dd", "ee")))
        ' Title rows get no sync of their own; they only head the text that follows.
        Assert.That(strSami, Does.Not.Contain("<sync start=""1000"">").And.Not.Contain("<sync start=""5000"">"))
        Dim strRealText As String = File.ReadAllText(Startup("AudioWASPtmp/RealText.rt"))
        Assert.That(strRealText, Does.Contain("<font color=""#FFFFFF"" size=""3"" face=""Arial""  >"))
        ' Each title must be written at size 5 and text at size 3, both in Arial, taken from the
        ' template defaults.
        Assert.That(strRealText, Does.Contain("<time begin=""00:00:04""/><clear/>" & vbCrLf & "<font size=""5"" face=""Arial"" color=""#FFFFFF"">Intro<br>" & vbCrLf & "</font>" & vbCrLf & "<center>cc" & vbCrLf & "</center><br>"))
    End Sub

    <Test>
    Public Sub AClickPastTheLastLineGivesABlankCaption()
        ' "hello world" plus a line feed is 12 characters long, so a row at 12 has no text after
        ' it and must give an empty caption.
        OpenProject(MakeWav(12), "hello world" & vbLf, "1000|01|Text  ", "2000|12|Text  ")
        Click(frm.btnCreateSync)
        Assert.That(File.ReadAllText(Startup("AudioWASPtmp/Sami.smi")), Does.Contain(vbTab & "<p class=""encc"">hello world" & vbCrLf).And.Contain(vbTab & "<p class=""encc"">" & vbCrLf))
    End Sub

    <Test>
    Public Sub SyncViewNamesTitlesAndSleeps()
        OpenProject(MakeWav(12), Words, "1000|01|Title [ Persisting Titles... ]", "3000|09|Sleep", "5000|12|Text  ")
        frm.chkSyncText.Checked = True
        Seek(1100)
        Click(frm.btnPlaya)
        ' The view must label a persisting title, and at 3.1 s, inside the Sleep row, it must show
        ' "Sleeping...".
        Assert.That(WaitFor(Function() frm.rtxSyncView.Text.StartsWith("Title (persisted): ")), "the sync view shows: " & frm.rtxSyncView.Text)
        Seek(3100)
        Assert.That(WaitFor(Function() frm.rtxSyncView.Text = "Sleeping..."), "the sync view shows: " & frm.rtxSyncView.Text)
    End Sub

    <Test>
    Public Sub AnUntickedSettingUsesTheDefaultAndResetsTheFieldOnlyWhenAsked()
        frm.lbxChoosePlayer.SelectedIndex = 1
        frm.txtRealName.Text = "Custom"
        ' With update-to-defaults ticked, unticking must reset the field as well as the setting in
        ' use.
        frm.chkRealName.Checked = False
        Assert.That({frm.txtRealName.Text, RealUse().strName}, [Is].EqualTo({"AudioWaspRealPlayer", "AudioWaspRealPlayer"}))
        frm.chkRealName.Checked = True
        frm.chkRealUpdateToDefaults.Checked = False
        frm.txtRealName.Text = "Custom"
        frm.chkRealName.Checked = False
        ' With update-to-defaults unticked, the field keeps "Custom" while the default is in use,
        ' and ticking again brings "Custom" back.
        Assert.That({frm.txtRealName.Text, RealUse().strName}, [Is].EqualTo({"Custom", "AudioWaspRealPlayer"}))
        frm.chkRealName.Checked = True
        Assert.That(RealUse().strName, [Is].EqualTo("Custom"))
        frm.cbxRealTitleFontFace.Text = "Verdana"
        frm.chkRealTitleFontFace.Checked = False
        ' Unticking one setting must leave the others alone; the text size stays at its default of
        ' 3.
        Assert.That({frm.cbxRealTitleFontFace.Text, RealUse().strTitleFontFace, RealUse().intTextSize.ToString()}, [Is].EqualTo({"Verdana", "Arial", "3"}))
    End Sub

    <Test>
    Public Sub CenterAndMaintainAspectAreNeverBothTrue()
        frm.lbxChoosePlayer.SelectedIndex = 1
        ' Turning Center on must turn Maintain Aspect off, and the reverse, in both the settings
        ' and the button captions.
        Click(frm.btnRealCenter)
        Assert.That({RealUse().blnCenter, RealUse().blnMaintainaspect}, [Is].EqualTo({True, False}))
        Assert.That(frm.btnRealMaintainaspect.Text, [Is].EqualTo("False"))
        Click(frm.btnRealMaintainaspect)
        Assert.That({RealUse().blnCenter, RealUse().blnMaintainaspect}, [Is].EqualTo({False, True}))
        Assert.That(frm.btnRealCenter.Text, [Is].EqualTo("False"))
    End Sub

    <Test>
    Public Sub NumbersAreRoundedToEvenAndNegativesFlooredAtZeroOnLeaving()
        frm.lbxChoosePlayer.SelectedIndex = 1
        frm.c1nudRealHeight.Text = "-3"
        Leave(frm.c1nudRealHeight)
        frm.c1nudRealTextSize.Text = "2.5"
        Leave(frm.c1nudRealTextSize)
        frm.c1nudRealNumLoop.Text = "3.5"
        Leave(frm.c1nudRealNumLoop)
        ' "-3" is floored to 0, and the halves round to even: 2.5 gives 2 and 3.5 gives 4.
        Assert.That({frm.c1nudRealHeight.Text, frm.c1nudRealTextSize.Text, frm.c1nudRealNumLoop.Text}, [Is].EqualTo({"0", "2", "4"}))
        Assert.That({RealUse().intHeight, RealUse().intTextSize, RealUse().intNumloop}, [Is].EqualTo({0, 2, 4}))
    End Sub

    <Test>
    Public Sub TargetNamesGetTheirExtension()
        frm.lbxChoosePlayer.SelectedIndex = 1
        frm.chkRealTextTarget.Checked = True
        frm.txtRealTextTarget.Text = "captions"
        Leave(frm.txtRealTextTarget)
        frm.chkRealSmilTarget.Checked = True
        frm.txtRealSmilTarget.Text = "show.SMIL"
        Leave(frm.txtRealSmilTarget)
        ' A missing extension is added ("captions" becomes "captions.rt"), and "show.SMIL" is kept
        ' as typed, so the check ignores case.
        Assert.That({frm.txtRealTextTarget.Text, frm.txtRealSmilTarget.Text}, [Is].EqualTo({"captions.rt", "show.SMIL"}))
        Assert.That({RealUse().strRealTextSrc, RealUse().strSrc}, [Is].EqualTo({"captions.rt", "show.SMIL"}))
    End Sub

    <Test>
    Public Sub TheWebUrlPrefixesTheSmilSourcesOnceAndOnlyWhenGiven()
        frm.lbxChoosePlayer.SelectedIndex = 1
        frm.txtWebUrl.Text = "http://media.example/"
        Click(frm.btnGenerateWebHtml)
        ' A URL that already ends in "/" gets no second slash.
        Assert.That(frm.rtxSmil.Text, Does.Contain("<audio src=""http://media.example/RealPlayerTemplate01.MP3"""))
        frm.txtWebUrl.Text = "http://"
        Click(frm.btnGenerateWebHtml)
        Assert.That(frm.rtxSmil.Text, Does.Contain("<audio src=""RealPlayerTemplate01.MP3"""))
    End Sub

    <Test>
    Public Sub CreateSyncWithNoAudioWarnsAndStillWritesTheCaptions()
        OpenLyrics(Words)
        Answer("OK")
        Click(frm.btnCreateSync)
        ' With no audio, there is no length for QuickTime and RealText, so both must report
        ' failure while SAMI and the QuickTime file are still written.
        Assert.That(strAnswered, Does.Contain("QuickTime text sync generation failed...").And.Contain("RealText file generation failed..."))
        Assert.That(frm.rtxSami.Text, Does.StartWith("<SAMI>"))
        Assert.That(File.ReadAllText(Startup("AudioWASPtmp/QuickTimeText.txt")), Does.StartWith("{QTtext}"))
    End Sub

    <Test>
    Public Sub AProjectWhoseAudioIsGoneSaysSoAndStillLoadsTheRest()
        OpenProject(Path.Combine(strDir, "gone.wav"), Words, "1000|06|Text  ")
        Assert.That(strAnswered, Does.Contain("Audio File Does Not Exist"))
        ' The audio box falls back to its placeholder text, but the lyrics and rows still load.
        Assert.That(frm.txtAudioFile.Text, [Is].EqualTo("Audio/Video Media File Name"))
        Assert.That(frm.rtxLyrics.Text, [Is].EqualTo(Words))
        Assert.That(Rows(), [Is].EqualTo({"1000|06|aa bb cc dd ee|Text  "}))
    End Sub

    <Test>
    Public Sub ATextBeforeTrailingSleepsTakesTheRestAndAnOutOfOrderSpanIsReported()
        ' The 1000 row at 12 followed by the 2000 row at 06 is a span that runs backwards and must
        ' raise the single error message. The 2000 text is followed only by sleeps, so it takes
        ' the rest of the lyrics.
        OpenProject(MakeWav(12), Words, "1000|12|Text  ", "2000|06|Text  ", "3000|09|Sleep", "4000|15|Sleep")
        strAnswered.Clear()
        Answer("OK")
        Click(frm.btnCreateSync)
        Assert.That(strAnswered, [Is].EqualTo({"Error - Please email support@audiosync.example"}))
        Assert.That(frm.rtxSami.Text, Does.Contain("<sync start=""2000"">").And.Contain(vbTab & "<p class=""encc"">aa bb cc dd ee" & vbCrLf))
    End Sub

    <Test>
    Public Sub OpeningAProjectReplacesTheListReleasesItsFilesAndCancelKeepsTheList()
        Dim strWav As String = MakeWav(12)
        OpenProject(strWav, Words, "1000|01|Text  ")
        OpenProject(strWav, Words, "2000|06|Text  ", "3000|09|Text  ")
        Assert.That(Rows().Select(Function(r) r.Substring(0, 4)), [Is].EqualTo({"2000", "3000"}))
        For Each strFile As String In {"song.wasp", "lyrics.txt"}
            ' Opening each file with FileShare.None fails if the form still holds a handle, so
            ' this proves both files were released after loading.
            File.Open(Path.Combine(strDir, strFile), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        Next
        frm.lvwSyncView.Items(0).Remove()
        ' Cancelling the open dialog must leave the one remaining row in place.
        Answer("Cancel")
        frm.mnuOpenSync.PerformClick()
        Assert.That(Rows().Length, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub GenerateWithAMissingAudioSourceStillWritesThePage()
        frm.lbxChoosePlayer.SelectedIndex = 1
        frm.txtRealAudioSrc.Text = Path.Combine(strDir, "gone.wav")
        Click(frm.btnGenerateLocalHtml)
        ' A missing audio source must still give a SMIL line with just its file name.
        Assert.That(frm.rtxSmil.Text, Does.Contain("<audio src=""gone.wav"""))
    End Sub

    <Test>
    Public Sub ASaveThatCannotBeWrittenSaysSo()
        frm.lbxChoosePlayer.SelectedIndex = 1
        ' Nothing stands for the project save, which runs from the menu instead of a button.
        For Each btn As Button In {frm.btnSaveHtml, frm.btnSaveSmil, frm.btnSaveRealText, frm.btnSaveSami, frm.btnSaveQuickTimeText, Nothing}
            strAnswered.Clear()
            ' The path lies under /proc, where no file can be created, so every save fails.
            Answer("Save", "/proc/wasp-denied")
            If btn Is Nothing Then frm.mnuSaveSync.PerformClick() Else Click(btn)
            ' Counting from the Save dialog, exactly one more dialog must follow: the message
            ' about the failure.
            Assert.That(strAnswered.SkipWhile(Function(t) Not t.StartsWith("Save ")).Count(), [Is].EqualTo(2), "no word of the failed save from " & If(btn Is Nothing, "the project save", btn.Name))
        Next
    End Sub
End Class
