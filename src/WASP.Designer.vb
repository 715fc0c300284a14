Partial Public Class WASP
    Inherits System.Windows.Forms.Form

#Region " Windows Forms Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WASP))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuOpenAudio = New System.Windows.Forms.MenuItem
        Me.mnuOpenLyrics = New System.Windows.Forms.MenuItem
        Me.mnuSeperator1 = New System.Windows.Forms.MenuItem
        Me.mnuSaveSync = New System.Windows.Forms.MenuItem
        Me.mnuOpenSync = New System.Windows.Forms.MenuItem
        Me.mnuSeperator2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuFolders = New System.Windows.Forms.MenuItem
        Me.mnuOpenHtmlPreviewFolder = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpIndex = New System.Windows.Forms.MenuItem
        Me.mnuSeperator3 = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.btnOpena = New System.Windows.Forms.Button
        Me.btnStopa = New System.Windows.Forms.Button
        Me.btnPausea = New System.Windows.Forms.Button
        Me.btnPlaya = New System.Windows.Forms.Button
        Me.btnStarta = New System.Windows.Forms.Button
        Me.btnEnda = New System.Windows.Forms.Button
        Me.btnFastCuea = New System.Windows.Forms.Button
        Me.btnFastReviewa = New System.Windows.Forms.Button
        Me.trkRatea = New System.Windows.Forms.TrackBar
        Me.trkVolumea = New System.Windows.Forms.TrackBar
        Me.trkBalancea = New System.Windows.Forms.TrackBar
        Me.gbxTransport = New System.Windows.Forms.GroupBox
        Me.vboLock = New AxVBOLock.AxLockIt
        Me.lblAudioPosition3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblVolume = New System.Windows.Forms.Label
        Me.lblRate = New System.Windows.Forms.Label
        Me.lblBalance = New System.Windows.Forms.Label
        Me.lblSeekBar = New System.Windows.Forms.Label
        Me.lblAudioPosition2 = New System.Windows.Forms.Label
        Me.lblAudioDuration2 = New System.Windows.Forms.Label
        Me.lblAudioPosition1 = New System.Windows.Forms.Label
        Me.lblVolumea = New System.Windows.Forms.Label
        Me.lblRatea = New System.Windows.Forms.Label
        Me.lblBalancea = New System.Windows.Forms.Label
        Me.btnMutea = New System.Windows.Forms.Button
        Me.txtAudioFile = New System.Windows.Forms.TextBox
        Me.trkAudioPosition = New System.Windows.Forms.TrackBar
        Me.axbPlayerHtml = New AxSHDocVw.AxWebBrowser
        Me.wmpPlayer = New AxMicrosoft.MediaPlayer.Interop.AxWindowsMediaPlayer
        Me.tabWorkSpace = New System.Windows.Forms.TabControl
        Me.tb2AudioSync = New System.Windows.Forms.TabPage
        Me.chkPersistTitles = New System.Windows.Forms.CheckBox
        Me.btnCreateSync = New System.Windows.Forms.Button
        Me.gbxLyricsControl = New System.Windows.Forms.GroupBox
        Me.btnPersistTitles = New System.Windows.Forms.Button
        Me.btnTitleMode = New System.Windows.Forms.Button
        Me.btnFocusLyrics = New System.Windows.Forms.Button
        Me.btnLyricsFont = New System.Windows.Forms.Button
        Me.btnSleepSync = New System.Windows.Forms.Button
        Me.btnListToggleDeSelectAll = New System.Windows.Forms.Button
        Me.btnListClearSelected = New System.Windows.Forms.Button
        Me.btnListClearAll = New System.Windows.Forms.Button
        Me.chkSyncText = New System.Windows.Forms.CheckBox
        Me.rtxSyncView = New System.Windows.Forms.RichTextBox
        Me.lvwSyncView = New System.Windows.Forms.ListView
        Me.hdrTime = New System.Windows.Forms.ColumnHeader
        Me.hdrCharPos = New System.Windows.Forms.ColumnHeader
        Me.hdrText = New System.Windows.Forms.ColumnHeader
        Me.hdrType = New System.Windows.Forms.ColumnHeader
        Me.txtLyricsFileName = New System.Windows.Forms.TextBox
        Me.rtxLyrics = New System.Windows.Forms.RichTextBox
        Me.btnOpenTexta = New System.Windows.Forms.Button
        Me.gbxTransportb = New System.Windows.Forms.GroupBox
        Me.btnMinus10b = New System.Windows.Forms.Button
        Me.btnMinus2b = New System.Windows.Forms.Button
        Me.btnMinus5b = New System.Windows.Forms.Button
        Me.btnPlus2b = New System.Windows.Forms.Button
        Me.btnFastReviewb = New System.Windows.Forms.Button
        Me.btnFastCueb = New System.Windows.Forms.Button
        Me.btnPlayb = New System.Windows.Forms.Button
        Me.btnEndb = New System.Windows.Forms.Button
        Me.btnStartb = New System.Windows.Forms.Button
        Me.btnPauseb = New System.Windows.Forms.Button
        Me.btnStopb = New System.Windows.Forms.Button
        Me.lblPlus = New System.Windows.Forms.Label
        Me.lblMinus = New System.Windows.Forms.Label
        Me.btnPlus5b = New System.Windows.Forms.Button
        Me.btnPlus10b = New System.Windows.Forms.Button
        Me.tb1WebPublish = New System.Windows.Forms.TabPage
        Me.btnCreateSync2 = New System.Windows.Forms.Button
        Me.tabPreviewProperties = New System.Windows.Forms.TabControl
        Me.tabPreview = New System.Windows.Forms.TabPage
        Me.axbChoosePlayerPreview = New AxSHDocVw.AxWebBrowser
        Me.tabRealProperties = New System.Windows.Forms.TabPage
        Me.txtWebUrl = New System.Windows.Forms.TextBox
        Me.lblWebUrl = New System.Windows.Forms.Label
        Me.gbxRealAppearance = New System.Windows.Forms.GroupBox
        Me.btnRealNojava = New System.Windows.Forms.Button
        Me.btnRealMaintainaspect = New System.Windows.Forms.Button
        Me.c1nudRealLeftCaptionMargin = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealTopCaptionMargin = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealLeftAudioMargin = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealTopAudioMargin = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealHeightCaptionRegion = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealHeightAudioRegion = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealWidthCaptionRegion = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealWidthAudioRegion = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealNumLoop = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealHeight = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealWidth = New C1.Win.C1Input.C1NumericEdit
        Me.chkRealBackgroundcolor = New System.Windows.Forms.CheckBox
        Me.chkRealWidthCaptionRegion = New System.Windows.Forms.CheckBox
        Me.chkRealHeightCaptionRegion = New System.Windows.Forms.CheckBox
        Me.chkRealLeftCaptionMargin = New System.Windows.Forms.CheckBox
        Me.chkRealTopCaptionMargin = New System.Windows.Forms.CheckBox
        Me.chkRealHeightAudioRegion = New System.Windows.Forms.CheckBox
        Me.chkRealWidthAudioRegion = New System.Windows.Forms.CheckBox
        Me.cbxRealBackgroundcolor = New System.Windows.Forms.ComboBox
        Me.chkRealHeight = New System.Windows.Forms.CheckBox
        Me.chkRealWidth = New System.Windows.Forms.CheckBox
        Me.btnRealLoop = New System.Windows.Forms.Button
        Me.chkRealNumLoop = New System.Windows.Forms.CheckBox
        Me.chkRealLoop = New System.Windows.Forms.CheckBox
        Me.cbxRealControls = New System.Windows.Forms.ComboBox
        Me.chkRealControls = New System.Windows.Forms.CheckBox
        Me.btnRealAutostart = New System.Windows.Forms.Button
        Me.chkRealAutostart = New System.Windows.Forms.CheckBox
        Me.cbxRealType = New System.Windows.Forms.ComboBox
        Me.chkRealType = New System.Windows.Forms.CheckBox
        Me.chkRealMaintainaspect = New System.Windows.Forms.CheckBox
        Me.chkRealCenter = New System.Windows.Forms.CheckBox
        Me.chkRealNojava = New System.Windows.Forms.CheckBox
        Me.chkRealNologo = New System.Windows.Forms.CheckBox
        Me.btnRealNologo = New System.Windows.Forms.Button
        Me.btnRealCenter = New System.Windows.Forms.Button
        Me.chkRealTopAudioMargin = New System.Windows.Forms.CheckBox
        Me.chkRealLeftAudioMargin = New System.Windows.Forms.CheckBox
        Me.gbxRealDomNames = New System.Windows.Forms.GroupBox
        Me.txtRealConsole = New System.Windows.Forms.TextBox
        Me.chkRealConsole = New System.Windows.Forms.CheckBox
        Me.txtRealName = New System.Windows.Forms.TextBox
        Me.chkRealName = New System.Windows.Forms.CheckBox
        Me.txtRealID = New System.Windows.Forms.TextBox
        Me.chkRealID = New System.Windows.Forms.CheckBox
        Me.gbxRealTextProperties = New System.Windows.Forms.GroupBox
        Me.btnRealWordwrap = New System.Windows.Forms.Button
        Me.chkRealMediaBackgroundcolor = New System.Windows.Forms.CheckBox
        Me.chkRealTitleFontFace = New System.Windows.Forms.CheckBox
        Me.cbxRealTitleFontFace = New System.Windows.Forms.ComboBox
        Me.chkRealTextSize = New System.Windows.Forms.CheckBox
        Me.chkRealTextColor = New System.Windows.Forms.CheckBox
        Me.cbxRealTextColor = New System.Windows.Forms.ComboBox
        Me.cbxRealTextFontFace = New System.Windows.Forms.ComboBox
        Me.chkRealTextFontFace = New System.Windows.Forms.CheckBox
        Me.cbxRealTitleColor = New System.Windows.Forms.ComboBox
        Me.chkRealTitleColor = New System.Windows.Forms.CheckBox
        Me.chkRealWordWrap = New System.Windows.Forms.CheckBox
        Me.chkRealTitleSize = New System.Windows.Forms.CheckBox
        Me.cbxRealMediaBackgroundcolor = New System.Windows.Forms.ComboBox
        Me.c1nudRealTitleSize = New C1.Win.C1Input.C1NumericEdit
        Me.c1nudRealTextSize = New C1.Win.C1Input.C1NumericEdit
        Me.chkRealUpdateToDefaults = New System.Windows.Forms.CheckBox
        Me.gbxRealFiles = New System.Windows.Forms.GroupBox
        Me.txtRealAudioTarget = New System.Windows.Forms.TextBox
        Me.txtRealTextTarget = New System.Windows.Forms.TextBox
        Me.chkRealTextTarget = New System.Windows.Forms.CheckBox
        Me.txtRealAudioSrc = New System.Windows.Forms.TextBox
        Me.txtRealRealTextSrc = New System.Windows.Forms.TextBox
        Me.chkRealAudioSrc = New System.Windows.Forms.CheckBox
        Me.chkRealRealTextSrc = New System.Windows.Forms.CheckBox
        Me.btnOpenRealRealTextSrc = New System.Windows.Forms.Button
        Me.btnOpenRealAudioSrc = New System.Windows.Forms.Button
        Me.chkRealAudioTarget = New System.Windows.Forms.CheckBox
        Me.chkRealSmilTarget = New System.Windows.Forms.CheckBox
        Me.txtRealSmilTarget = New System.Windows.Forms.TextBox
        Me.btnGenerateLocalHtml = New System.Windows.Forms.Button
        Me.tabPlayerHtml = New System.Windows.Forms.TabControl
        Me.tb2HtmlPreview = New System.Windows.Forms.TabPage
        Me.tb1Html = New System.Windows.Forms.TabPage
        Me.btnSaveHtml = New System.Windows.Forms.Button
        Me.rtxHtml = New System.Windows.Forms.RichTextBox
        Me.tabSmil = New System.Windows.Forms.TabPage
        Me.btnSaveSmil = New System.Windows.Forms.Button
        Me.rtxSmil = New System.Windows.Forms.RichTextBox
        Me.btnOpenRealSmilSrc = New System.Windows.Forms.Button
        Me.txtRealSrc = New System.Windows.Forms.TextBox
        Me.chkRealSrc = New System.Windows.Forms.CheckBox
        Me.tabRealText = New System.Windows.Forms.TabPage
        Me.btnSaveRealText = New System.Windows.Forms.Button
        Me.rtxRealText = New System.Windows.Forms.RichTextBox
        Me.tabQuickTimeText = New System.Windows.Forms.TabPage
        Me.btnSaveQuickTimeText = New System.Windows.Forms.Button
        Me.rtxQuickTimeText = New System.Windows.Forms.RichTextBox
        Me.tabSami = New System.Windows.Forms.TabPage
        Me.btnSaveSami = New System.Windows.Forms.Button
        Me.rtxSami = New System.Windows.Forms.RichTextBox
        Me.lbxChoosePlayer = New System.Windows.Forms.ListBox
        Me.btnGenerateWebHtml = New System.Windows.Forms.Button
        Me.sbrStatus = New System.Windows.Forms.StatusBar
        Me.dlgOpenAudio = New System.Windows.Forms.OpenFileDialog
        Me.tmrAudio = New System.Windows.Forms.Timer(Me.components)
        Me.dlgLyricsFont = New System.Windows.Forms.FontDialog
        Me.dlgOpenLyrics = New System.Windows.Forms.OpenFileDialog
        Me.ttpDescription = New System.Windows.Forms.ToolTip(Me.components)
        Me.dlgSaveSami = New System.Windows.Forms.SaveFileDialog
        Me.dlgSaveSync = New System.Windows.Forms.SaveFileDialog
        Me.dlgOpenRealSmilSrc = New System.Windows.Forms.OpenFileDialog
        Me.dlgOpenRealRealTextSrc = New System.Windows.Forms.OpenFileDialog
        Me.dlgOpenRealAudioSrc = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveRealText = New System.Windows.Forms.SaveFileDialog
        Me.dlgSaveQuickTimeText = New System.Windows.Forms.SaveFileDialog
        Me.dlgSaveHtml = New System.Windows.Forms.SaveFileDialog
        Me.dlgSaveSmil = New System.Windows.Forms.SaveFileDialog
        Me.tmrExit = New System.Windows.Forms.Timer(Me.components)
        Me.dlgOpenWasp = New System.Windows.Forms.OpenFileDialog
        CType(Me.trkRatea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkVolumea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkBalancea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxTransport.SuspendLayout()
        CType(Me.vboLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkAudioPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.axbPlayerHtml, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wmpPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabWorkSpace.SuspendLayout()
        Me.tb2AudioSync.SuspendLayout()
        Me.gbxLyricsControl.SuspendLayout()
        Me.gbxTransportb.SuspendLayout()
        Me.tb1WebPublish.SuspendLayout()
        Me.tabPreviewProperties.SuspendLayout()
        Me.tabPreview.SuspendLayout()
        CType(Me.axbChoosePlayerPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRealProperties.SuspendLayout()
        Me.gbxRealAppearance.SuspendLayout()
        CType(Me.c1nudRealLeftCaptionMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealTopCaptionMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealLeftAudioMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealTopAudioMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealHeightCaptionRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealHeightAudioRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealWidthCaptionRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealWidthAudioRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealNumLoop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxRealDomNames.SuspendLayout()
        Me.gbxRealTextProperties.SuspendLayout()
        CType(Me.c1nudRealTitleSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1nudRealTextSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxRealFiles.SuspendLayout()
        Me.tabPlayerHtml.SuspendLayout()
        Me.tb2HtmlPreview.SuspendLayout()
        Me.tb1Html.SuspendLayout()
        Me.tabSmil.SuspendLayout()
        Me.tabRealText.SuspendLayout()
        Me.tabQuickTimeText.SuspendLayout()
        Me.tabSami.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuFolders, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenAudio, Me.mnuOpenLyrics, Me.mnuSeperator1, Me.mnuSaveSync, Me.mnuOpenSync, Me.mnuSeperator2, Me.mnuExit})
        Me.mnuFile.Text = "File"
        '
        'mnuOpenAudio
        '
        Me.mnuOpenAudio.Index = 0
        Me.mnuOpenAudio.Text = "Open Audio/Video Media"
        '
        'mnuOpenLyrics
        '
        Me.mnuOpenLyrics.Index = 1
        Me.mnuOpenLyrics.Text = "Open Lyrics/Script"
        '
        'mnuSeperator1
        '
        Me.mnuSeperator1.Index = 2
        Me.mnuSeperator1.Text = "-"
        '
        'mnuSaveSync
        '
        Me.mnuSaveSync.Index = 3
        Me.mnuSaveSync.Text = "Save WASP Audio Sync Project"
        '
        'mnuOpenSync
        '
        Me.mnuOpenSync.Index = 4
        Me.mnuOpenSync.Text = "Open WASP Audio Sync Project"
        '
        'mnuSeperator2
        '
        Me.mnuSeperator2.Index = 5
        Me.mnuSeperator2.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 6
        Me.mnuExit.Text = "Exit"
        '
        'mnuFolders
        '
        Me.mnuFolders.Index = 1
        Me.mnuFolders.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenHtmlPreviewFolder})
        Me.mnuFolders.Text = "Folders"
        Me.mnuFolders.Visible = False
        '
        'mnuOpenHtmlPreviewFolder
        '
        Me.mnuOpenHtmlPreviewFolder.Index = 0
        Me.mnuOpenHtmlPreviewFolder.Text = "Open HTML Preview folder"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpIndex, Me.mnuSeperator3, Me.mnuAbout})
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpIndex
        '
        Me.mnuHelpIndex.Index = 0
        Me.mnuHelpIndex.Text = "Help Index"
        '
        'mnuSeperator3
        '
        Me.mnuSeperator3.Index = 1
        Me.mnuSeperator3.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 2
        Me.mnuAbout.Text = "About Audio WASP"
        Me.mnuAbout.Visible = False
        '
        'btnOpena
        '
        Me.btnOpena.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpena.Font = New System.Drawing.Font("Wingdings", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnOpena.Location = New System.Drawing.Point(6, 16)
        Me.btnOpena.Name = "btnOpena"
        Me.btnOpena.Size = New System.Drawing.Size(48, 32)
        Me.btnOpena.TabIndex = 0
        Me.btnOpena.Text = "1"
        '
        'btnStopa
        '
        Me.btnStopa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStopa.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnStopa.Location = New System.Drawing.Point(58, 8)
        Me.btnStopa.Name = "btnStopa"
        Me.btnStopa.Size = New System.Drawing.Size(24, 23)
        Me.btnStopa.TabIndex = 1
        Me.btnStopa.Text = "n"
        '
        'btnPausea
        '
        Me.btnPausea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPausea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPausea.Location = New System.Drawing.Point(82, 8)
        Me.btnPausea.Name = "btnPausea"
        Me.btnPausea.Size = New System.Drawing.Size(24, 23)
        Me.btnPausea.TabIndex = 2
        Me.btnPausea.Text = "||"
        '
        'btnPlaya
        '
        Me.btnPlaya.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlaya.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlaya.Location = New System.Drawing.Point(106, 8)
        Me.btnPlaya.Name = "btnPlaya"
        Me.btnPlaya.Size = New System.Drawing.Size(24, 23)
        Me.btnPlaya.TabIndex = 3
        Me.btnPlaya.Text = "u"
        '
        'btnStarta
        '
        Me.btnStarta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStarta.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnStarta.Location = New System.Drawing.Point(58, 32)
        Me.btnStarta.Name = "btnStarta"
        Me.btnStarta.Size = New System.Drawing.Size(34, 23)
        Me.btnStarta.TabIndex = 4
        Me.btnStarta.Text = "tt"
        Me.ttpDescription.SetToolTip(Me.btnStarta, "Goto start.")
        '
        'btnEnda
        '
        Me.btnEnda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnda.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnEnda.Location = New System.Drawing.Point(96, 32)
        Me.btnEnda.Name = "btnEnda"
        Me.btnEnda.Size = New System.Drawing.Size(34, 23)
        Me.btnEnda.TabIndex = 5
        Me.btnEnda.Text = "uu"
        Me.ttpDescription.SetToolTip(Me.btnEnda, "Goto end.")
        '
        'btnFastCuea
        '
        Me.btnFastCuea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFastCuea.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnFastCuea.Location = New System.Drawing.Point(96, 56)
        Me.btnFastCuea.Name = "btnFastCuea"
        Me.btnFastCuea.Size = New System.Drawing.Size(34, 23)
        Me.btnFastCuea.TabIndex = 6
        Me.btnFastCuea.Text = "ww"
        Me.ttpDescription.SetToolTip(Me.btnFastCuea, "Play Speed = 2x.")
        '
        'btnFastReviewa
        '
        Me.btnFastReviewa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFastReviewa.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnFastReviewa.Location = New System.Drawing.Point(58, 56)
        Me.btnFastReviewa.Name = "btnFastReviewa"
        Me.btnFastReviewa.Size = New System.Drawing.Size(34, 23)
        Me.btnFastReviewa.TabIndex = 7
        Me.btnFastReviewa.Text = "vv"
        Me.ttpDescription.SetToolTip(Me.btnFastReviewa, "Play Speed = 0.5x.")
        '
        'trkRatea
        '
        Me.trkRatea.Location = New System.Drawing.Point(472, 8)
        Me.trkRatea.Maximum = 200
        Me.trkRatea.Minimum = 50
        Me.trkRatea.Name = "trkRatea"
        Me.trkRatea.Size = New System.Drawing.Size(216, 45)
        Me.trkRatea.SmallChange = 5
        Me.trkRatea.TabIndex = 8
        Me.trkRatea.TickFrequency = 25
        Me.ttpDescription.SetToolTip(Me.trkRatea, "Click ""Play Speed"" to reset to default.")
        Me.trkRatea.Value = 100
        '
        'trkVolumea
        '
        Me.trkVolumea.Location = New System.Drawing.Point(264, 8)
        Me.trkVolumea.Maximum = 100
        Me.trkVolumea.Name = "trkVolumea"
        Me.trkVolumea.Size = New System.Drawing.Size(208, 45)
        Me.trkVolumea.TabIndex = 9
        Me.trkVolumea.TickFrequency = 10
        Me.ttpDescription.SetToolTip(Me.trkVolumea, "Click ""Volume"" to reset to default.")
        Me.trkVolumea.Value = 88
        '
        'trkBalancea
        '
        Me.trkBalancea.Location = New System.Drawing.Point(688, 8)
        Me.trkBalancea.Maximum = 100
        Me.trkBalancea.Minimum = -100
        Me.trkBalancea.Name = "trkBalancea"
        Me.trkBalancea.Size = New System.Drawing.Size(184, 45)
        Me.trkBalancea.SmallChange = 5
        Me.trkBalancea.TabIndex = 10
        Me.trkBalancea.TickFrequency = 25
        Me.ttpDescription.SetToolTip(Me.trkBalancea, "Click ""Balance"" to reset to default.")
        '
        'gbxTransport
        '
        Me.gbxTransport.Controls.Add(Me.vboLock)
        Me.gbxTransport.Controls.Add(Me.lblAudioPosition3)
        Me.gbxTransport.Controls.Add(Me.PictureBox1)
        Me.gbxTransport.Controls.Add(Me.lblVolume)
        Me.gbxTransport.Controls.Add(Me.lblRate)
        Me.gbxTransport.Controls.Add(Me.lblBalance)
        Me.gbxTransport.Controls.Add(Me.lblSeekBar)
        Me.gbxTransport.Controls.Add(Me.lblAudioPosition2)
        Me.gbxTransport.Controls.Add(Me.lblAudioDuration2)
        Me.gbxTransport.Controls.Add(Me.lblAudioPosition1)
        Me.gbxTransport.Controls.Add(Me.lblVolumea)
        Me.gbxTransport.Controls.Add(Me.lblRatea)
        Me.gbxTransport.Controls.Add(Me.lblBalancea)
        Me.gbxTransport.Controls.Add(Me.btnMutea)
        Me.gbxTransport.Controls.Add(Me.trkBalancea)
        Me.gbxTransport.Controls.Add(Me.btnPlaya)
        Me.gbxTransport.Controls.Add(Me.btnFastCuea)
        Me.gbxTransport.Controls.Add(Me.btnFastReviewa)
        Me.gbxTransport.Controls.Add(Me.btnEnda)
        Me.gbxTransport.Controls.Add(Me.btnStarta)
        Me.gbxTransport.Controls.Add(Me.btnPausea)
        Me.gbxTransport.Controls.Add(Me.trkVolumea)
        Me.gbxTransport.Controls.Add(Me.btnOpena)
        Me.gbxTransport.Controls.Add(Me.btnStopa)
        Me.gbxTransport.Controls.Add(Me.txtAudioFile)
        Me.gbxTransport.Controls.Add(Me.trkAudioPosition)
        Me.gbxTransport.Controls.Add(Me.trkRatea)
        Me.gbxTransport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxTransport.Location = New System.Drawing.Point(0, 0)
        Me.gbxTransport.Name = "gbxTransport"
        Me.gbxTransport.Size = New System.Drawing.Size(880, 108)
        Me.gbxTransport.TabIndex = 11
        Me.gbxTransport.TabStop = False
        Me.gbxTransport.Text = "Control A"
        '
        'vboLock
        '
        Me.vboLock.ContainingControl = Me
        Me.vboLock.Location = New System.Drawing.Point(136, 16)
        Me.vboLock.Name = "vboLock"
        Me.vboLock.OcxState = CType(resources.GetObject("vboLock.OcxState"), System.Windows.Forms.AxHost.State)
        Me.vboLock.Size = New System.Drawing.Size(56, 45)
        Me.vboLock.TabIndex = 28
        '
        'lblAudioPosition3
        '
        Me.lblAudioPosition3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAudioPosition3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAudioPosition3.Location = New System.Drawing.Point(176, 91)
        Me.lblAudioPosition3.Name = "lblAudioPosition3"
        Me.lblAudioPosition3.Size = New System.Drawing.Size(88, 15)
        Me.lblAudioPosition3.TabIndex = 24
        Me.lblAudioPosition3.Text = "0.000 s"
        Me.lblAudioPosition3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttpDescription.SetToolTip(Me.lblAudioPosition3, "Current position in seconds.")
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(198, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(66, 66)
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'lblVolume
        '
        Me.lblVolume.Location = New System.Drawing.Point(424, 40)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(40, 16)
        Me.lblVolume.TabIndex = 19
        Me.lblVolume.Text = "88"
        Me.lblVolume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRate
        '
        Me.lblRate.Location = New System.Drawing.Point(640, 40)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(40, 16)
        Me.lblRate.TabIndex = 15
        Me.lblRate.Text = "1.0"
        Me.lblRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBalance
        '
        Me.lblBalance.Location = New System.Drawing.Point(824, 40)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(40, 16)
        Me.lblBalance.TabIndex = 18
        Me.lblBalance.Text = "0"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSeekBar
        '
        Me.lblSeekBar.Location = New System.Drawing.Point(272, 88)
        Me.lblSeekBar.Name = "lblSeekBar"
        Me.lblSeekBar.Size = New System.Drawing.Size(100, 16)
        Me.lblSeekBar.TabIndex = 25
        Me.lblSeekBar.Text = "Seek Bar"
        Me.lblSeekBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAudioPosition2
        '
        Me.lblAudioPosition2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAudioPosition2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAudioPosition2.Location = New System.Drawing.Point(176, 76)
        Me.lblAudioPosition2.Name = "lblAudioPosition2"
        Me.lblAudioPosition2.Size = New System.Drawing.Size(88, 15)
        Me.lblAudioPosition2.TabIndex = 24
        Me.lblAudioPosition2.Text = "0.000 s"
        Me.lblAudioPosition2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttpDescription.SetToolTip(Me.lblAudioPosition2, "Current position in seconds.")
        '
        'lblAudioDuration2
        '
        Me.lblAudioDuration2.Location = New System.Drawing.Point(816, 88)
        Me.lblAudioDuration2.Name = "lblAudioDuration2"
        Me.lblAudioDuration2.Size = New System.Drawing.Size(48, 16)
        Me.lblAudioDuration2.TabIndex = 23
        Me.lblAudioDuration2.Text = "00:00"
        Me.lblAudioDuration2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttpDescription.SetToolTip(Me.lblAudioDuration2, "Clip length in MM:SS.")
        '
        'lblAudioPosition1
        '
        Me.lblAudioPosition1.Location = New System.Drawing.Point(132, 64)
        Me.lblAudioPosition1.Name = "lblAudioPosition1"
        Me.lblAudioPosition1.Size = New System.Drawing.Size(96, 14)
        Me.lblAudioPosition1.TabIndex = 21
        Me.lblAudioPosition1.Text = "Play Position:"
        Me.lblAudioPosition1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblVolumea
        '
        Me.lblVolumea.Location = New System.Drawing.Point(272, 40)
        Me.lblVolumea.Name = "lblVolumea"
        Me.lblVolumea.Size = New System.Drawing.Size(56, 16)
        Me.lblVolumea.TabIndex = 17
        Me.lblVolumea.Text = "Volume"
        Me.lblVolumea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRatea
        '
        Me.lblRatea.Location = New System.Drawing.Point(480, 40)
        Me.lblRatea.Name = "lblRatea"
        Me.lblRatea.Size = New System.Drawing.Size(72, 16)
        Me.lblRatea.TabIndex = 17
        Me.lblRatea.Text = "Play Speed"
        Me.lblRatea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBalancea
        '
        Me.lblBalancea.Location = New System.Drawing.Point(696, 40)
        Me.lblBalancea.Name = "lblBalancea"
        Me.lblBalancea.Size = New System.Drawing.Size(48, 16)
        Me.lblBalancea.TabIndex = 17
        Me.lblBalancea.Text = "Balance"
        Me.lblBalancea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMutea
        '
        Me.btnMutea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMutea.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMutea.Location = New System.Drawing.Point(6, 50)
        Me.btnMutea.Name = "btnMutea"
        Me.btnMutea.Size = New System.Drawing.Size(48, 28)
        Me.btnMutea.TabIndex = 11
        Me.btnMutea.Text = "Mute"
        Me.ttpDescription.SetToolTip(Me.btnMutea, "Dark when mute is on.")
        '
        'txtAudioFile
        '
        Me.txtAudioFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAudioFile.Location = New System.Drawing.Point(6, 84)
        Me.txtAudioFile.Name = "txtAudioFile"
        Me.txtAudioFile.ReadOnly = True
        Me.txtAudioFile.Size = New System.Drawing.Size(168, 20)
        Me.txtAudioFile.TabIndex = 2
        Me.txtAudioFile.Text = "Audio/Video Media File Name"
        '
        'trkAudioPosition
        '
        Me.trkAudioPosition.Location = New System.Drawing.Point(264, 56)
        Me.trkAudioPosition.Name = "trkAudioPosition"
        Me.trkAudioPosition.Size = New System.Drawing.Size(608, 45)
        Me.trkAudioPosition.TabIndex = 20
        '
        'axbPlayerHtml
        '
        Me.axbPlayerHtml.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.axbPlayerHtml.ContainingControl = Me
        Me.axbPlayerHtml.Enabled = True
        Me.axbPlayerHtml.Location = New System.Drawing.Point(4, 44)
        Me.axbPlayerHtml.OcxState = CType(resources.GetObject("axbPlayerHtml.OcxState"), System.Windows.Forms.AxHost.State)
        Me.axbPlayerHtml.Size = New System.Drawing.Size(432, 400)
        Me.axbPlayerHtml.TabIndex = 0
        '
        'wmpPlayer
        '
        Me.wmpPlayer.Enabled = True
        Me.wmpPlayer.Location = New System.Drawing.Point(744, 0)
        Me.wmpPlayer.Name = "wmpPlayer"
        Me.wmpPlayer.OcxState = CType(resources.GetObject("wmpPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmpPlayer.Size = New System.Drawing.Size(208, 112)
        Me.wmpPlayer.TabIndex = 16
        Me.wmpPlayer.Visible = False
        '
        'tabWorkSpace
        '
        Me.tabWorkSpace.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabWorkSpace.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabWorkSpace.Controls.Add(Me.tb2AudioSync)
        Me.tabWorkSpace.Controls.Add(Me.tb1WebPublish)
        Me.tabWorkSpace.Location = New System.Drawing.Point(0, 108)
        Me.tabWorkSpace.Name = "tabWorkSpace"
        Me.tabWorkSpace.SelectedIndex = 0
        Me.tabWorkSpace.Size = New System.Drawing.Size(884, 540)
        Me.tabWorkSpace.TabIndex = 12
        '
        'tb2AudioSync
        '
        Me.tb2AudioSync.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb2AudioSync.Controls.Add(Me.chkPersistTitles)
        Me.tb2AudioSync.Controls.Add(Me.btnCreateSync)
        Me.tb2AudioSync.Controls.Add(Me.gbxLyricsControl)
        Me.tb2AudioSync.Controls.Add(Me.btnListToggleDeSelectAll)
        Me.tb2AudioSync.Controls.Add(Me.btnListClearSelected)
        Me.tb2AudioSync.Controls.Add(Me.btnListClearAll)
        Me.tb2AudioSync.Controls.Add(Me.chkSyncText)
        Me.tb2AudioSync.Controls.Add(Me.rtxSyncView)
        Me.tb2AudioSync.Controls.Add(Me.lvwSyncView)
        Me.tb2AudioSync.Controls.Add(Me.txtLyricsFileName)
        Me.tb2AudioSync.Controls.Add(Me.rtxLyrics)
        Me.tb2AudioSync.Controls.Add(Me.btnOpenTexta)
        Me.tb2AudioSync.Controls.Add(Me.gbxTransportb)
        Me.tb2AudioSync.Location = New System.Drawing.Point(4, 25)
        Me.tb2AudioSync.Name = "tb2AudioSync"
        Me.tb2AudioSync.Size = New System.Drawing.Size(876, 511)
        Me.tb2AudioSync.TabIndex = 1
        Me.tb2AudioSync.Text = "Audio Sync"
        '
        'chkPersistTitles
        '
        Me.chkPersistTitles.Checked = True
        Me.chkPersistTitles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPersistTitles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPersistTitles.Location = New System.Drawing.Point(4, 24)
        Me.chkPersistTitles.Name = "chkPersistTitles"
        Me.chkPersistTitles.Size = New System.Drawing.Size(104, 16)
        Me.chkPersistTitles.TabIndex = 20
        Me.chkPersistTitles.Text = "Persist Titles"
        '
        'btnCreateSync
        '
        Me.btnCreateSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateSync.Location = New System.Drawing.Point(598, 96)
        Me.btnCreateSync.Name = "btnCreateSync"
        Me.btnCreateSync.Size = New System.Drawing.Size(80, 23)
        Me.btnCreateSync.TabIndex = 19
        Me.btnCreateSync.Text = "Create Sync"
        '
        'gbxLyricsControl
        '
        Me.gbxLyricsControl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxLyricsControl.Controls.Add(Me.btnPersistTitles)
        Me.gbxLyricsControl.Controls.Add(Me.btnTitleMode)
        Me.gbxLyricsControl.Controls.Add(Me.btnFocusLyrics)
        Me.gbxLyricsControl.Controls.Add(Me.btnLyricsFont)
        Me.gbxLyricsControl.Controls.Add(Me.btnSleepSync)
        Me.gbxLyricsControl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxLyricsControl.Location = New System.Drawing.Point(258, 184)
        Me.gbxLyricsControl.Name = "gbxLyricsControl"
        Me.gbxLyricsControl.Size = New System.Drawing.Size(76, 248)
        Me.gbxLyricsControl.TabIndex = 18
        Me.gbxLyricsControl.TabStop = False
        Me.gbxLyricsControl.Text = "Lyric Mode"
        '
        'btnPersistTitles
        '
        Me.btnPersistTitles.BackColor = System.Drawing.SystemColors.Info
        Me.btnPersistTitles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPersistTitles.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnPersistTitles.Location = New System.Drawing.Point(4, 144)
        Me.btnPersistTitles.Name = "btnPersistTitles"
        Me.btnPersistTitles.Size = New System.Drawing.Size(68, 48)
        Me.btnPersistTitles.TabIndex = 23
        Me.btnPersistTitles.Text = "Persist Titles"
        '
        'btnTitleMode
        '
        Me.btnTitleMode.BackColor = System.Drawing.SystemColors.Info
        Me.btnTitleMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTitleMode.ForeColor = System.Drawing.SystemColors.InfoText
        Me.btnTitleMode.Location = New System.Drawing.Point(4, 96)
        Me.btnTitleMode.Name = "btnTitleMode"
        Me.btnTitleMode.Size = New System.Drawing.Size(68, 48)
        Me.btnTitleMode.TabIndex = 22
        Me.btnTitleMode.Text = "Title Mode"
        '
        'btnFocusLyrics
        '
        Me.btnFocusLyrics.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFocusLyrics.Location = New System.Drawing.Point(4, 56)
        Me.btnFocusLyrics.Name = "btnFocusLyrics"
        Me.btnFocusLyrics.Size = New System.Drawing.Size(68, 40)
        Me.btnFocusLyrics.TabIndex = 21
        Me.btnFocusLyrics.Text = "Focus Lyrics"
        '
        'btnLyricsFont
        '
        Me.btnLyricsFont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLyricsFont.Location = New System.Drawing.Point(4, 196)
        Me.btnLyricsFont.Name = "btnLyricsFont"
        Me.btnLyricsFont.Size = New System.Drawing.Size(68, 44)
        Me.btnLyricsFont.TabIndex = 0
        Me.btnLyricsFont.Text = "Lyrics Font"
        '
        'btnSleepSync
        '
        Me.btnSleepSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSleepSync.Location = New System.Drawing.Point(4, 16)
        Me.btnSleepSync.Name = "btnSleepSync"
        Me.btnSleepSync.Size = New System.Drawing.Size(68, 40)
        Me.btnSleepSync.TabIndex = 20
        Me.btnSleepSync.Text = "Sleep Sync"
        '
        'btnListToggleDeSelectAll
        '
        Me.btnListToggleDeSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListToggleDeSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListToggleDeSelectAll.Location = New System.Drawing.Point(338, 96)
        Me.btnListToggleDeSelectAll.Name = "btnListToggleDeSelectAll"
        Me.btnListToggleDeSelectAll.Size = New System.Drawing.Size(84, 23)
        Me.btnListToggleDeSelectAll.TabIndex = 17
        Me.btnListToggleDeSelectAll.Text = "Deselect All"
        '
        'btnListClearSelected
        '
        Me.btnListClearSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListClearSelected.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListClearSelected.Location = New System.Drawing.Point(430, 96)
        Me.btnListClearSelected.Name = "btnListClearSelected"
        Me.btnListClearSelected.Size = New System.Drawing.Size(88, 23)
        Me.btnListClearSelected.TabIndex = 16
        Me.btnListClearSelected.Text = "Clear Selected"
        Me.ttpDescription.SetToolTip(Me.btnListClearSelected, "Clear only selected entries. (Checked entries are NOT selected.)")
        '
        'btnListClearAll
        '
        Me.btnListClearAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListClearAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListClearAll.Location = New System.Drawing.Point(526, 96)
        Me.btnListClearAll.Name = "btnListClearAll"
        Me.btnListClearAll.Size = New System.Drawing.Size(64, 23)
        Me.btnListClearAll.TabIndex = 15
        Me.btnListClearAll.Text = "Clear List"
        Me.ttpDescription.SetToolTip(Me.btnListClearAll, "Clear all entries.")
        '
        'chkSyncText
        '
        Me.chkSyncText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSyncText.Location = New System.Drawing.Point(112, 24)
        Me.chkSyncText.Name = "chkSyncText"
        Me.chkSyncText.Size = New System.Drawing.Size(132, 16)
        Me.chkSyncText.TabIndex = 6
        Me.chkSyncText.Text = "Sync Text View Mode"
        Me.ttpDescription.SetToolTip(Me.chkSyncText, "You cannot input new sync points when in sync preview mode.")
        '
        'rtxSyncView
        '
        Me.rtxSyncView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxSyncView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxSyncView.Location = New System.Drawing.Point(338, 4)
        Me.rtxSyncView.Name = "rtxSyncView"
        Me.rtxSyncView.ReadOnly = True
        Me.rtxSyncView.Size = New System.Drawing.Size(532, 90)
        Me.rtxSyncView.TabIndex = 5
        Me.rtxSyncView.Text = "Sync'd Lyrics / Text Here - Not editable"
        Me.ttpDescription.SetToolTip(Me.rtxSyncView, "Sync'd lyrics / scripts appear here only when ""Sync Text View Mode"" is on. (Check " & _
                "it below.)")
        '
        'lvwSyncView
        '
        Me.lvwSyncView.AllowColumnReorder = True
        Me.lvwSyncView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwSyncView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwSyncView.CheckBoxes = True
        Me.lvwSyncView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdrTime, Me.hdrCharPos, Me.hdrText, Me.hdrType})
        Me.lvwSyncView.GridLines = True
        Me.lvwSyncView.LabelEdit = True
        Me.lvwSyncView.Location = New System.Drawing.Point(338, 120)
        Me.lvwSyncView.Name = "lvwSyncView"
        Me.lvwSyncView.Size = New System.Drawing.Size(532, 387)
        Me.lvwSyncView.TabIndex = 4
        Me.lvwSyncView.View = System.Windows.Forms.View.Details
        '
        'hdrTime
        '
        Me.hdrTime.Text = "Time (ms)"
        Me.hdrTime.Width = 67
        '
        'hdrCharPos
        '
        Me.hdrCharPos.Text = "Text Position"
        Me.hdrCharPos.Width = 75
        '
        'hdrText
        '
        Me.hdrText.Text = "Text - 50 Chars"
        Me.hdrText.Width = 223
        '
        'hdrType
        '
        Me.hdrType.Text = "Type (Title, Text, Sleep, Persist)"
        Me.hdrType.Width = 163
        '
        'txtLyricsFileName
        '
        Me.txtLyricsFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
#End Region

End Class
