Imports System.Reflection

''' <summary>
''' Drives the form as a user does: shows it, raises its controls' events, answers its dialogs, and
''' gives the tests their audio and lyrics files.
''' </summary>
Public MustInherit Class FormTest
    Protected frm As Global.WASP.WASP
    Protected strDir As String
    Private tmrAnswer As Timer
    ''' <summary>The file name the last answered file dialog offered before it was filled.</summary>
    Protected strOffered As String
    ''' <summary>The titles of the dialogs answered.</summary>
    Protected strAnswered As New List(Of String)

    <SetUp>
    Public Sub OpenForm()
        strDir = Path.Combine(Path.GetTempPath(), "wasp-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        ' Mono's file dialog falls back to the desktop folder when the folder it was last in is gone,
        ' and stops on a message when that is missing too.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        frm = New Global.WASP.WASP()
        frm.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub CloseForm()
        StopAnswering()
        If Not frm.IsDisposed Then frm.Dispose()
        Directory.Delete(strDir, True)
    End Sub

    Protected Function Startup(ByVal strRelative As String) As String
        Return Path.Combine(Application.StartupPath, strRelative)
    End Function

    ''' <summary>
    ''' Answers every dialog the form opens until StopAnswering: a file dialog gets strFileName (when
    ''' given) and then its button strButton is pressed, as is a message box's; one without it gets OK.
    ''' </summary>
    Protected Sub Answer(ByVal strButton As String, Optional ByVal strFileName As String = Nothing)
        StopAnswering()
        tmrAnswer = New Timer With {.Interval = 50}
        Dim dlgLast As Form = Nothing
        AddHandler tmrAnswer.Tick, Sub()
                                       Dim dlg As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                       If dlg Is Nothing OrElse dlg Is dlgLast Then Return
                                       dlgLast = dlg
                                       Dim cbxName As ComboBox = dlg.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                       If cbxName IsNot Nothing Then strOffered = cbxName.Text
                                       If cbxName IsNot Nothing AndAlso strFileName IsNot Nothing Then cbxName.Text = strFileName
                                       strAnswered.Add(dlg.Text)
                                       Dim btnAll = dlg.Controls.OfType(Of Button)()
                                       If btnAll.Any(Function(b) b.Text = strButton) Then btnAll.First(Function(b) b.Text = strButton).PerformClick() Else btnAll.First(Function(b) b.Text = "OK").PerformClick()
                                   End Sub
        tmrAnswer.Start()
    End Sub

    Protected Sub StopAnswering()
        If tmrAnswer IsNot Nothing Then tmrAnswer.Dispose()
        tmrAnswer = Nothing
    End Sub

    ''' <summary>Raises a control's event through its protected On... method, as Windows Forms does.</summary>
    Protected Shared Sub Raise(ByVal ctl As Control, ByVal strOn As String, ByVal e As EventArgs)
        ctl.GetType().GetMethod(strOn, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    ''' <summary>A click on the lyrics at character index intAt.</summary>
    Protected Sub ClickLyrics(ByVal intAt As Integer)
        frm.rtxLyrics.SelectionStart = intAt
        Raise(frm.rtxLyrics, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>Moves the seek bar to intMs, as a drag does.</summary>
    Protected Sub Seek(ByVal intMs As Integer)
        frm.trkAudioPosition.Value = intMs
        Raise(frm.trkAudioPosition, "OnScroll", EventArgs.Empty)
    End Sub

    ''' <summary>A click on a button, on the tab pages that hold it, as a user must show it first.</summary>
    Protected Sub Click(ByVal btn As Button)
        Dim ctl As Control = btn
        Do Until ctl Is Nothing
            If TypeOf ctl Is TabPage Then DirectCast(ctl.Parent, TabControl).SelectedTab = DirectCast(ctl, TabPage)
            ctl = ctl.Parent
        Loop
        btn.PerformClick()
    End Sub

    Protected Sub Leave(ByVal ctl As Control)
        Raise(ctl, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>Lets the form run its timers until fnDone holds, for at most dblSeconds.</summary>
    Protected Shared Function WaitFor(ByVal fnDone As Func(Of Boolean), Optional ByVal dblSeconds As Double = 5) As Boolean
        Dim swWait As Stopwatch = Stopwatch.StartNew()
        Do Until fnDone() OrElse swWait.Elapsed.TotalSeconds > dblSeconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return fnDone()
    End Function

    Protected Function Field(ByVal strName As String) As Object
        Return GetType(Global.WASP.WASP).GetField(strName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>The settings in use for the player page.</summary>
    Protected Function RealUse() As Global.WASP.clsRealProperties
        Return DirectCast(Field("rpRealUse"), Global.WASP.clsRealProperties)
    End Function

    ''' <summary>A silent WAV file of intSeconds seconds (8 kHz, 8 bits, mono).</summary>
    Protected Function MakeWav(ByVal intSeconds As Integer) As String
        Dim strPath As String = Path.Combine(strDir, "song" & intSeconds & ".wav")
        Dim intData As Integer = 8000 * intSeconds
        Using bw As New BinaryWriter(File.Create(strPath))
            bw.Write("RIFF".ToCharArray()) : bw.Write(36 + intData) : bw.Write("WAVEfmt ".ToCharArray()) : bw.Write(16)
            bw.Write(CShort(1)) : bw.Write(CShort(1)) : bw.Write(8000) : bw.Write(8000) : bw.Write(CShort(1)) : bw.Write(CShort(8))
            bw.Write("data".ToCharArray()) : bw.Write(intData) : bw.Write(Enumerable.Repeat(CByte(128), intData).ToArray())
        End Using
        Return strPath
    End Function

    Protected Function MakeLyrics(ByVal strText As String) As String
        Dim strPath As String = Path.Combine(strDir, "lyrics.txt")
        File.WriteAllText(strPath, strText)
        Return strPath
    End Function

    Protected Sub OpenAudio(ByVal strPath As String)
        Answer("Open", strPath)
        frm.mnuOpenAudio.PerformClick()
        StopAnswering()
    End Sub

    Protected Sub OpenLyrics(ByVal strText As String)
        Answer("Open", MakeLyrics(strText))
        frm.btnOpenTexta.PerformClick()
        StopAnswering()
    End Sub

    ''' <summary>Opens a project of strAudio, the lyrics strLyrics and "time|position|type" rows.</summary>
    Protected Sub OpenProject(ByVal strAudio As String, ByVal strLyrics As String, ByVal ParamArray strRows() As String)
        Dim strWasp As String = Path.Combine(strDir, "song.wasp")
        File.WriteAllText(strWasp, strAudio & "|" & MakeLyrics(strLyrics) & "|AudioWASP" & vbNewLine & String.Join(vbNewLine, strRows) & vbNewLine)
        Answer("Open", strWasp)
        frm.mnuOpenSync.PerformClick()
        StopAnswering()
    End Sub

    Protected Function Rows() As String()
        Return frm.lvwSyncView.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(4).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>
    ''' A 12 s song and the lyrics strLyrics, with sync points: paused at intMs(i), a click on the word
    ''' at index intAt(i).
    ''' </summary>
    Protected Sub Record(ByVal strLyrics As String, ByVal intMs() As Integer, ByVal intAt() As Integer)
        OpenAudio(MakeWav(12))
        OpenLyrics(strLyrics)
        frm.btnPlaya.PerformClick()
        frm.btnPausea.PerformClick()
        For i As Integer = 0 To intMs.Length - 1
            Seek(intMs(i))
            ClickLyrics(intAt(i))
        Next
    End Sub
End Class
