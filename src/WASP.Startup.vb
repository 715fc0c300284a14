Imports EXCEPT = System.ApplicationException
Imports System.Web
Imports System.IO
Imports IO = System.IO
Imports System.Reflection
Imports System.ComponentModel
Imports System.Environment
Imports Microsoft.MediaPlayer.Interop
Imports AxMicrosoft.MediaPlayer.Interop
Imports Microsoft.VisualBasic.CompilerServices


Partial Public Class WASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Media Player and Web Browser COM controls and the file dialogs need a single-threaded
    ''' apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Run returns only when this form closes, and the program ends with it.
        Application.Run(New WASP())
    End Sub

#Region " Locals "
    Private Property waspSmilRealTextTmpFile As String 'Hold the old smilRealText file in case of a browser crash, unexpected double click, whatever.
    Private Property shiftDown As Boolean
    Private Property zSleep As Boolean
    Private Property persistTitles As Boolean
#End Region

    Private Sub WASP_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Enable protection
        CheckForExistingInstance() 'Has to be first non-resident call for security to work!
        ' These calls stay below CheckForExistingInstance, because the comment above requires it
        ' to be the first call.
        vboLock.AntiDump()
        vboLock.EnhSoftIce()
        vboLock.AntiCode(True)
        vboLock.Events(True)

        'Set-up (only needed when you use Win32 API Calls as functions)
        vboLock.Visible = False
        vboLock.SetPath(Application.StartupPath)
        vboLock.Hidden = False
        vboLock.SetOrderButton(1) 'this is an API button

        'Now we're ready to begin! (Not needed, but here anyway)
        Dim st As Integer
        st = vboLock.GetTrialStatus()

        ' Handles pending window messages before Load returns.
        Application.DoEvents()
    End Sub

#Region " vboLock Events "
    ''' <summary>
    ''' End stops the process at once, so FormClosing, Dispose and any cleanup tied to closing the
    ''' form do not run after this message box.
    ''' </summary>
    Private Sub vboLock_OnBackDate(ByVal sender As Object, ByVal e As System.EventArgs) Handles vboLock.OnBackDate
        MessageBox.Show("Sorry - your trial period has expired due to back-dating. " & vbCrLf & _
            "Please visit " & "http://vendor.example" & " to purchase a copy.", _
            "Back dated expiry", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End
    End Sub

    ''' <summary>
    ''' Like the back-date handler, this ends the process with End, skipping closing events and
    ''' Dispose.
    ''' </summary>
    Private Sub vboLock_OnExpired(ByVal sender As Object, ByVal e As System.EventArgs) Handles vboLock.OnExpired
        MessageBox.Show("Sorry - your trial period has expired. " & _
            "Please visit " & "http://vendor.example" & " to purchase a copy.", "Trial expired", _
            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End
    End Sub

    ''' <summary>
    ''' This also ends the process with End as soon as the message box is dismissed.
    ''' </summary>
    Private Sub vboLock_OnIllegal(ByVal sender As Object, ByVal e As System.EventArgs) Handles vboLock.OnIllegal
        MessageBox.Show("Oooops. Looks like this is an illegal copy..." & vbCrLf & _
                         "So..." & vbCrLf & vbCrLf & " Please visit " & "http://vendor.example" & " to purchase a copy :)", _
                         "Installation trashed thanks to hackers :)", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End
    End Sub

    ''' <summary>
    ''' This also ends the process with End; nothing after the message box runs.
    ''' </summary>
    Private Sub vboLock_OnMissing(ByVal sender As Object, ByVal e As System.EventArgs) Handles vboLock.OnMissing
        MessageBox.Show("Oooops. Looks like we've got a missing file..." & vbCrLf & _
                         "Either you've got a wierd virus or somebody has been monkeying around with files that they shouldn't be." & vbCrLf & _
                         "In any event, the installation is damaged beyond repair. Try reinstalling, OR :) " & vbCrLf & " Please visit " & "http://vendor.example" & " to purchase a copy :)", _
                         "Installation damaged beyond repair - files missing", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End
    End Sub

    ''' <summary>
    ''' Unlike the other lock handlers this one does not End, so the form keeps running after
    ''' registration.
    ''' </summary>
    Private Sub vboLock_OnVerified(ByVal sender As Object, ByVal e As System.EventArgs) Handles vboLock.OnVerified
        MessageBox.Show("Thank-you for registering." & vbCrLf & _
                             "Please be sure to check periodically for updates.", "Thank-you - Registered Successfully :)", _
                             MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Set-up the Default user defined properties.
        Me.axbPlayerHtml.Width = 412
        ' These are set after InitializeComponent so they override the designer's size for the
        ' player preview browser.
        Me.axbPlayerHtml.Height = 424

        ' With autoStart off, opening a file does not start playback until Play is pressed.
        wmpPlayer.settings.autoStart = False
        ' A rate of 1 is normal playback speed.
        wmpPlayer.settings.rate = 1
        audioRateMultiplier = 100 'Default
        audioFastReviewRate = 0.5
        audioFastCueRate = 2


        audioSeekInterval = 100 'Default

        'Set-up the media player:
        initTransport()

        'Set-up the syncview ListView.
        lvwColumnSorter = New ListViewColumnSorter()
        ' Once a sorter is assigned, the ListView sorts items as they are added and whenever Sort
        ' is called.
        Me.lvwSyncView.ListViewItemSorter = lvwColumnSorter

        'Set up the collections of codes that comprise the listview
        lvwStorage = New lvwItemsCollection()
        Me.persistTitles = True
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer created none, so the check avoids a
        ' NullReferenceException. Managed components are disposed only when disposing is True, not
        ' from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's window handle and child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class
