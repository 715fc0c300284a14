' Declares the form's child controls and the private fields that hold its audio timing values and
' property records, under Option Strict, which forbids implicit narrowing conversions and late
' binding. Each control sits in a Friend WithEvents field, so any method of the class with a
' Handles clause naming that field is attached when the field is assigned and moved to the new
' object if the field is reassigned. The audio fields have no initializers, so they hold zero
' until code sets them. Only the three property records are created with the form itself; every
' other field starts as Nothing.
Option Strict On
Option Explicit On 
Partial Public Class WASP
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

	Friend WithEvents lblBalancea As System.Windows.Forms.Label
	Friend WithEvents lblVolume As System.Windows.Forms.Label
	Friend WithEvents lblBalance As System.Windows.Forms.Label
	''' <summary>
	''' TrackBar values are whole numbers kept between Minimum and Maximum; setting Value outside
	''' that range throws ArgumentOutOfRangeException, so any value computed from audio timing must
	''' be clamped before it is assigned.
	''' </summary>
	Friend WithEvents trkAudioPosition As System.Windows.Forms.TrackBar
	Friend WithEvents lblRatea As System.Windows.Forms.Label
	Friend WithEvents lblAudioPosition1 As System.Windows.Forms.Label
	Friend WithEvents lblVolumea As System.Windows.Forms.Label
	Friend WithEvents lblAudioDuration2 As System.Windows.Forms.Label
	Friend WithEvents lblAudioPosition2 As System.Windows.Forms.Label
	Friend WithEvents btnListClearAll As System.Windows.Forms.Button
	''' <summary>
	''' This is the ActiveX host wrapper for the Windows Media Player control, so the form can only
	''' be built where that COM control is registered and on a single-threaded apartment UI thread.
	''' </summary>
	Friend WithEvents wmpPlayer As AxMicrosoft.MediaPlayer.Interop.AxWindowsMediaPlayer
	Friend WithEvents btnListClearSelected As System.Windows.Forms.Button
	Friend WithEvents lblRate As System.Windows.Forms.Label
	Friend WithEvents gbxLyricsControl As System.Windows.Forms.GroupBox
	''' <summary>
	''' The chosen font is meaningful only after ShowDialog returns DialogResult.OK; on Cancel the
	''' dialog's Font stays as it was.
	''' </summary>
	Friend WithEvents dlgLyricsFont As System.Windows.Forms.FontDialog
	Friend WithEvents btnLyricsFont As System.Windows.Forms.Button
	''' <summary>
	''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
	''' directly; a tick is delayed rather than run in parallel while that thread is busy.
	''' </summary>
	Friend WithEvents tmrAudio As System.Windows.Forms.Timer
	''' <summary>
	''' FileName is meaningful only after ShowDialog returns DialogResult.OK; on Cancel it keeps
	''' whatever value it held before.
	''' </summary>
	Friend WithEvents dlgOpenLyrics As System.Windows.Forms.OpenFileDialog
	Friend WithEvents btnListToggleDeSelectAll As System.Windows.Forms.Button
	''' <summary>
	''' RichTextBox stores each line break in Text as a single line feed, so a character index read
	''' here can differ from the byte or character offset in a file that uses carriage return and
	''' line feed pairs: after two such lines, an index is two lower than the file offset.
	''' </summary>
	Friend WithEvents rtxLyrics As System.Windows.Forms.RichTextBox
	Friend WithEvents lblSeekBar As System.Windows.Forms.Label
	Friend WithEvents hdrType As System.Windows.Forms.ColumnHeader
	''' <summary>
	''' Like axbChoosePlayerPreview, this wraps the SHDocVw web browser ActiveX control and so
	''' depends on that control being registered on the machine.
	''' </summary>
	Friend WithEvents axbPlayerHtml As AxSHDocVw.AxWebBrowser
	Friend WithEvents btnPlus10b As System.Windows.Forms.Button
	Friend WithEvents btnPlus5b As System.Windows.Forms.Button
	Friend WithEvents btnPlus2b As System.Windows.Forms.Button
	Friend WithEvents btnMinus5b As System.Windows.Forms.Button
	Friend WithEvents btnMinus2b As System.Windows.Forms.Button
	Friend WithEvents btnMinus10b As System.Windows.Forms.Button
    Friend WithEvents dlgOpenAudio As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnCreateSync As System.Windows.Forms.Button
	''' <summary>
	''' A single ToolTip component can serve any number of controls, each attached with its own text
	''' through SetToolTip.
	''' </summary>
	Friend WithEvents ttpDescription As System.Windows.Forms.ToolTip
	Friend WithEvents btnFastCueb As System.Windows.Forms.Button
	Friend WithEvents mnuOpenLyrics As System.Windows.Forms.MenuItem
	Friend WithEvents btnSleepSync As System.Windows.Forms.Button
	Friend WithEvents btnFocusLyrics As System.Windows.Forms.Button
	Friend WithEvents btnFastReviewb As System.Windows.Forms.Button
	Friend WithEvents btnTitleMode As System.Windows.Forms.Button
	Friend WithEvents btnFastReviewa As System.Windows.Forms.Button
	Friend WithEvents btnPersistTitles As System.Windows.Forms.Button
	''' <summary>
	''' CheckedChanged is raised when code sets Checked as well as on a user click, so setting these
	''' boxes from stored values runs the same handlers as clicking them.
	''' </summary>
	Friend WithEvents chkPersistTitles As System.Windows.Forms.CheckBox
	''' <summary>
	''' SaveFileDialog has OverwritePrompt set to True by default, so choosing an existing file asks
	''' for confirmation before DialogResult.OK is returned.
	''' </summary>
	Friend WithEvents dlgSaveSami As System.Windows.Forms.SaveFileDialog
	Friend WithEvents btnFastCuea As System.Windows.Forms.Button
	Friend WithEvents mnuSaveSync As System.Windows.Forms.MenuItem
	Friend WithEvents dlgSaveSync As System.Windows.Forms.SaveFileDialog
	Friend WithEvents tabPreviewProperties As System.Windows.Forms.TabControl
	Friend WithEvents gbxTransportb As System.Windows.Forms.GroupBox
	Friend WithEvents tabPreview As System.Windows.Forms.TabPage
	Friend WithEvents tabRealProperties As System.Windows.Forms.TabPage
	Friend WithEvents lblPlus As System.Windows.Forms.Label
	Friend WithEvents chkRealID As System.Windows.Forms.CheckBox
	''' <summary>
	''' TextChanged fires on every programmatic assignment to Text, including assigning the same
	''' string the box already holds only when the value actually differs; handlers therefore run
	''' during loading as well as typing.
	''' </summary>
	Friend WithEvents txtRealID As System.Windows.Forms.TextBox
	Friend WithEvents chkRealName As System.Windows.Forms.CheckBox
	Friend WithEvents lblMinus As System.Windows.Forms.Label
	Friend WithEvents txtRealName As System.Windows.Forms.TextBox
	Friend WithEvents chkRealWidth As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealHeight As System.Windows.Forms.CheckBox
	Friend WithEvents btnStopb As System.Windows.Forms.Button
	Friend WithEvents chkRealSrc As System.Windows.Forms.CheckBox
	Friend WithEvents txtRealSrc As System.Windows.Forms.TextBox
	Friend WithEvents chkRealType As System.Windows.Forms.CheckBox
	Friend WithEvents btnPauseb As System.Windows.Forms.Button
	''' <summary>
	''' SelectedItem is Nothing and SelectedIndex is -1 when no entry is chosen, and with an
	''' editable DropDownStyle, Text can hold a value that is not in Items.
	''' </summary>
	Friend WithEvents cbxRealType As System.Windows.Forms.ComboBox
	Friend WithEvents chkRealControls As System.Windows.Forms.CheckBox
	Friend WithEvents cbxRealControls As System.Windows.Forms.ComboBox
	Friend WithEvents btnStartb As System.Windows.Forms.Button
	Friend WithEvents chkRealConsole As System.Windows.Forms.CheckBox
	Friend WithEvents txtRealConsole As System.Windows.Forms.TextBox
	Friend WithEvents chkRealAutostart As System.Windows.Forms.CheckBox
	Friend WithEvents btnEndb As System.Windows.Forms.Button
	Friend WithEvents chkRealNojava As System.Windows.Forms.CheckBox
	Friend WithEvents cbxRealBackgroundcolor As System.Windows.Forms.ComboBox
	Friend WithEvents btnPlayb As System.Windows.Forms.Button
	Friend WithEvents chkRealBackgroundcolor As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealNologo As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealCenter As System.Windows.Forms.CheckBox
	Friend WithEvents mnuOpenAudio As System.Windows.Forms.MenuItem
	Friend WithEvents chkRealMaintainaspect As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealLoop As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealWidthAudioRegion As System.Windows.Forms.CheckBox
	Friend WithEvents hdrText As System.Windows.Forms.ColumnHeader
	Friend WithEvents chkRealHeightAudioRegion As System.Windows.Forms.CheckBox
	Friend WithEvents hdrCharPos As System.Windows.Forms.ColumnHeader
	Friend WithEvents chkRealTopCaptionMargin As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealLeftCaptionMargin As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealHeightCaptionRegion As System.Windows.Forms.CheckBox
	Friend WithEvents hdrTime As System.Windows.Forms.ColumnHeader
	Friend WithEvents chkRealWidthCaptionRegion As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealRealTextSrc As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealAudioSrc As System.Windows.Forms.CheckBox
	Friend WithEvents chkSyncText As System.Windows.Forms.CheckBox
	Friend WithEvents txtRealAudioSrc As System.Windows.Forms.TextBox
	Friend WithEvents chkRealWordWrap As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealTitleColor As System.Windows.Forms.CheckBox
	Friend WithEvents rtxSyncView As System.Windows.Forms.RichTextBox
	Friend WithEvents cbxRealTitleColor As System.Windows.Forms.ComboBox
	Friend WithEvents chkRealTextColor As System.Windows.Forms.CheckBox
	Friend WithEvents cbxRealTextColor As System.Windows.Forms.ComboBox
	''' <summary>
	''' The four ColumnHeader fields declared nearby belong to a ListView, whose SubItems are
	''' indexed from 0 in the order the columns were added, not in the order these fields are
	''' declared.
	''' </summary>
	Friend WithEvents lvwSyncView As System.Windows.Forms.ListView
	Friend WithEvents chkRealTitleSize As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealTextSize As System.Windows.Forms.CheckBox
	Friend WithEvents cbxRealTitleFontFace As System.Windows.Forms.ComboBox
	Friend WithEvents txtLyricsFileName As System.Windows.Forms.TextBox
	Friend WithEvents cbxRealTextFontFace As System.Windows.Forms.ComboBox
	Friend WithEvents chkRealTitleFontFace As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealTextFontFace As System.Windows.Forms.CheckBox
	Friend WithEvents txtAudioFile As System.Windows.Forms.TextBox
	Friend WithEvents chkRealUpdateToDefaults As System.Windows.Forms.CheckBox
	Friend WithEvents txtRealRealTextSrc As System.Windows.Forms.TextBox
	Friend WithEvents btnRealAutostart As System.Windows.Forms.Button
	Friend WithEvents btnOpenTexta As System.Windows.Forms.Button
	Friend WithEvents btnRealNologo As System.Windows.Forms.Button
	Friend WithEvents btnRealNojava As System.Windows.Forms.Button
	Friend WithEvents btnRealCenter As System.Windows.Forms.Button
	Friend WithEvents rtxHtml As System.Windows.Forms.RichTextBox
	Friend WithEvents btnRealMaintainaspect As System.Windows.Forms.Button
	Friend WithEvents btnRealWordwrap As System.Windows.Forms.Button
	Friend WithEvents tabSmil As System.Windows.Forms.TabPage
	Friend WithEvents tb2HtmlPreview As System.Windows.Forms.TabPage
	Friend WithEvents tabRealText As System.Windows.Forms.TabPage
	Friend WithEvents tabSami As System.Windows.Forms.TabPage
	Friend WithEvents rtxSami As System.Windows.Forms.RichTextBox
	Friend WithEvents tb1Html As System.Windows.Forms.TabPage
	Friend WithEvents rtxRealText As System.Windows.Forms.RichTextBox
	Friend WithEvents tabQuickTimeText As System.Windows.Forms.TabPage
	Friend WithEvents rtxQuickTimeText As System.Windows.Forms.RichTextBox
	Friend WithEvents tabPlayerHtml As System.Windows.Forms.TabControl
	Friend WithEvents rtxSmil As System.Windows.Forms.RichTextBox
	Friend WithEvents lblWebUrl As System.Windows.Forms.Label
	''' <summary>
	''' SelectedIndex is -1 when nothing is selected, so reading Items(SelectedIndex) without a
	''' check throws ArgumentOutOfRangeException.
	''' </summary>
	Friend WithEvents lbxChoosePlayer As System.Windows.Forms.ListBox
	Friend WithEvents axbChoosePlayerPreview As AxSHDocVw.AxWebBrowser
	Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
	Friend WithEvents tb2AudioSync As System.Windows.Forms.TabPage
	Friend WithEvents tb1WebPublish As System.Windows.Forms.TabPage
	''' <summary>
	''' The older StatusBar shows its Text when ShowPanels is False and its Panels collection only
	''' when ShowPanels is True.
	''' </summary>
	Friend WithEvents sbrStatus As System.Windows.Forms.StatusBar
	Friend WithEvents txtWebUrl As System.Windows.Forms.TextBox
	Friend WithEvents tabWorkSpace As System.Windows.Forms.TabControl
	Friend WithEvents btnSaveHtml As System.Windows.Forms.Button
	Friend WithEvents btnMutea As System.Windows.Forms.Button
	Friend WithEvents btnGenerateLocalHtml As System.Windows.Forms.Button
	Friend WithEvents gbxRealTextProperties As System.Windows.Forms.GroupBox
	Friend WithEvents gbxTransport As System.Windows.Forms.GroupBox
	Friend WithEvents btnOpenRealSmilSrc As System.Windows.Forms.Button
	''' <summary>
	''' Volume, rate and balance share the TrackBar range rule: Value stays between Minimum and
	''' Maximum and is always a whole number, so a fractional rate must be scaled to an integer.
	''' </summary>
	Friend WithEvents trkBalancea As System.Windows.Forms.TrackBar
	Friend WithEvents btnOpenRealRealTextSrc As System.Windows.Forms.Button
	Friend WithEvents trkVolumea As System.Windows.Forms.TrackBar
	Friend WithEvents trkRatea As System.Windows.Forms.TrackBar
	Friend WithEvents btnEnda As System.Windows.Forms.Button
	Friend WithEvents btnOpenRealAudioSrc As System.Windows.Forms.Button
	Friend WithEvents btnStarta As System.Windows.Forms.Button
	Friend WithEvents dlgOpenRealSmilSrc As System.Windows.Forms.OpenFileDialog
	Friend WithEvents btnPlaya As System.Windows.Forms.Button
	Friend WithEvents dlgOpenRealRealTextSrc As System.Windows.Forms.OpenFileDialog
	Friend WithEvents btnPausea As System.Windows.Forms.Button
	Friend WithEvents dlgOpenRealAudioSrc As System.Windows.Forms.OpenFileDialog
	Friend WithEvents btnStopa As System.Windows.Forms.Button
	Friend WithEvents chkRealNumLoop As System.Windows.Forms.CheckBox
	Friend WithEvents btnRealLoop As System.Windows.Forms.Button
	Friend WithEvents chkRealMediaBackgroundcolor As System.Windows.Forms.CheckBox
	Friend WithEvents btnOpena As System.Windows.Forms.Button
	Friend WithEvents cbxRealMediaBackgroundcolor As System.Windows.Forms.ComboBox
	Friend WithEvents btnGenerateWebHtml As System.Windows.Forms.Button
	Friend WithEvents gbxRealFiles As System.Windows.Forms.GroupBox
	''' <summary>
	''' The older MainMenu appears on the form only once it is assigned to the form's Menu property;
	''' MenuItem objects show up only after they are added to its MenuItems collection or to a
	''' parent item.
	''' </summary>
	Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
	Friend WithEvents gbxRealDomNames As System.Windows.Forms.GroupBox
	Friend WithEvents gbxRealAppearance As System.Windows.Forms.GroupBox
	Friend WithEvents chkRealTopAudioMargin As System.Windows.Forms.CheckBox
	Friend WithEvents chkRealLeftAudioMargin As System.Windows.Forms.CheckBox
	Friend WithEvents btnSaveSami As System.Windows.Forms.Button
	Friend WithEvents dlgSaveRealText As System.Windows.Forms.SaveFileDialog
	Friend WithEvents btnSaveRealText As System.Windows.Forms.Button
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	''' <summary>
	''' The numeric editors in the C1.Win.C1Input library are named in pairs with check boxes of
	''' matching suffixes, for example c1nudRealWidth with chkRealWidth.
	''' </summary>
	Friend WithEvents c1nudRealTextSize As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealTitleSize As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents btnCreateSync2 As System.Windows.Forms.Button
	Friend WithEvents c1nudRealLeftCaptionMargin As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealTopCaptionMargin As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealLeftAudioMargin As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealTopAudioMargin As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealHeightCaptionRegion As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealWidthCaptionRegion As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealHeightAudioRegion As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealWidthAudioRegion As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealNumLoop As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealHeight As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents c1nudRealWidth As C1.Win.C1Input.C1NumericEdit
	Friend WithEvents dlgOpenWasp As System.Windows.Forms.OpenFileDialog
	Friend WithEvents mnuSeperator1 As System.Windows.Forms.MenuItem
	''' <summary>
	''' Like tmrAudio, this timer raises Tick on the UI thread only while Enabled is True.
	''' </summary>
	Friend WithEvents tmrExit As System.Windows.Forms.Timer
	Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
	Friend WithEvents mnuOpenSync As System.Windows.Forms.MenuItem
    Friend WithEvents dlgSaveSmil As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveSmil As System.Windows.Forms.Button
    Friend WithEvents mnuSeperator2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpIndex As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSeperator3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFolders As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenHtmlPreviewFolder As System.Windows.Forms.MenuItem
    Friend WithEvents chkRealTextTarget As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealAudioTarget As System.Windows.Forms.CheckBox
    Friend WithEvents txtRealTextTarget As System.Windows.Forms.TextBox
    Friend WithEvents txtRealAudioTarget As System.Windows.Forms.TextBox
    Friend WithEvents chkRealSmilTarget As System.Windows.Forms.CheckBox
    Friend WithEvents txtRealSmilTarget As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveQuickTimeText As System.Windows.Forms.Button
    ''' <summary>
    ''' This is another ActiveX host wrapper, so the form cannot be created where its COM control is
    ''' not registered.
    ''' </summary>
    Friend WithEvents vboLock As AxVBOLock.AxLockIt
    Friend WithEvents lblAudioPosition3 As System.Windows.Forms.Label
    Friend WithEvents dlgSaveHtml As System.Windows.Forms.SaveFileDialog
    Friend WithEvents dlgSaveQuickTimeText As System.Windows.Forms.SaveFileDialog
#End Region

	'*********************************************************
	'Private Variables
	'*********************************************************
#Region " Private Variables "

	''' <summary>
	''' This field starts at 0 and holds whole units only; under Option Strict, a Double must be
	''' converted explicitly, and CInt rounds halves to even, so CInt(2.5) gives 2 and CInt(3.5)
	''' gives 4.
	''' </summary>
	Private audioDuration As Integer
	''' <summary>
	''' This field starts at 0 until assigned, so a position read before any audio is loaded is 0
	''' rather than an error.
	''' </summary>
	Private audioPosition As Integer
	''' <summary>
	''' This field starts at 0, so any value multiplied by it before it is set comes out as 0.
	''' </summary>
	Private audioRateMultiplier As Integer
	''' <summary>
	''' This field starts at 0.0; as a Double it can hold fractional rates, which the Integer fields
	''' around it cannot.
	''' </summary>
	Private audioFastCueRate As Double
	Private audioFastReviewRate As Double
	''' <summary>
	''' This field starts at 0 until assigned; an interval of 0 moves the position by nothing.
	''' </summary>
	Private audioSeekInterval As Integer

	''' <summary>
	''' No instance is created here, so the field is Nothing until code assigns a sorter, and any
	''' use before then throws NullReferenceException.
	''' </summary>
	Private lvwColumnSorter As ListViewColumnSorter

	''' <summary>
	''' Like the sorter, this field has no initializer and is Nothing until code assigns it.
	''' </summary>
	Private lvwStorage As lvwItemsCollection

	''' <summary>
	''' These three records are created with the form, before InitializeComponent raises the
	''' TextChanged and CheckedChanged handlers that use them.
	''' </summary>
	Private rpRealDefault As New clsRealProperties
	''' <summary>
	''' Each of the three records gets its own New instance, so at construction the default, custom
	''' and in-use records do not share one object.
	''' </summary>
	Private rpRealCustom As New clsRealProperties
	Private rpRealUse As New clsRealProperties

	''' <summary>
	''' This field has no initializer, so it stays Nothing unless code creates a container for it.
	''' </summary>
	Private components As System.ComponentModel.IContainer
#End Region

End Class
