Option Strict Off
Option Explicit On

Imports System.Diagnostics
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.ComponentModel


Partial Public Class WASP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WASP))
        Me.txtLyricsFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLyricsFileName.Location = New System.Drawing.Point(76, 2)
        Me.txtLyricsFileName.Name = "txtLyricsFileName"
        Me.txtLyricsFileName.ReadOnly = True
        Me.txtLyricsFileName.Size = New System.Drawing.Size(178, 20)
        Me.txtLyricsFileName.TabIndex = 3
        Me.txtLyricsFileName.Text = "Lyrics File Name"
        Me.rtxLyrics.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxLyrics.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxLyrics.Location = New System.Drawing.Point(0, 44)
        Me.rtxLyrics.Name = "rtxLyrics"
        Me.rtxLyrics.ReadOnly = True
        Me.rtxLyrics.Size = New System.Drawing.Size(254, 460)
        Me.rtxLyrics.TabIndex = 1
        Me.rtxLyrics.Text = "Lyrics / Script / Text goes here - Not editable."
        Me.btnOpenTexta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenTexta.Location = New System.Drawing.Point(0, 0)
        Me.btnOpenTexta.Name = "btnOpenTexta"
        Me.btnOpenTexta.TabIndex = 0
        Me.btnOpenTexta.Text = "Open Lyrics"
        Me.gbxTransportb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxTransportb.Controls.Add(Me.btnMinus10b)
        Me.gbxTransportb.Controls.Add(Me.btnMinus2b)
        Me.gbxTransportb.Controls.Add(Me.btnMinus5b)
        Me.gbxTransportb.Controls.Add(Me.btnPlus2b)
        Me.gbxTransportb.Controls.Add(Me.btnFastReviewb)
        Me.gbxTransportb.Controls.Add(Me.btnFastCueb)
        Me.gbxTransportb.Controls.Add(Me.btnPlayb)
        Me.gbxTransportb.Controls.Add(Me.btnEndb)
        Me.gbxTransportb.Controls.Add(Me.btnStartb)
        Me.gbxTransportb.Controls.Add(Me.btnPauseb)
        Me.gbxTransportb.Controls.Add(Me.btnStopb)
        Me.gbxTransportb.Controls.Add(Me.lblPlus)
        Me.gbxTransportb.Controls.Add(Me.lblMinus)
        Me.gbxTransportb.Controls.Add(Me.btnPlus5b)
        Me.gbxTransportb.Controls.Add(Me.btnPlus10b)
        Me.gbxTransportb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxTransportb.Location = New System.Drawing.Point(258, 4)
        Me.gbxTransportb.Name = "gbxTransportb"
        Me.gbxTransportb.Size = New System.Drawing.Size(76, 176)
        Me.gbxTransportb.TabIndex = 14
        Me.gbxTransportb.TabStop = False
        Me.gbxTransportb.Text = "Control B"
        Me.btnMinus10b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus10b.Location = New System.Drawing.Point(4, 148)
        Me.btnMinus10b.Name = "btnMinus10b"
        Me.btnMinus10b.Size = New System.Drawing.Size(28, 23)
        Me.btnMinus10b.TabIndex = 15
        Me.btnMinus10b.Text = "10"
        Me.btnMinus2b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus2b.Location = New System.Drawing.Point(4, 100)
        Me.btnMinus2b.Name = "btnMinus2b"
        Me.btnMinus2b.Size = New System.Drawing.Size(28, 23)
        Me.btnMinus2b.TabIndex = 15
        Me.btnMinus2b.Text = "2"
        Me.btnMinus5b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus5b.Location = New System.Drawing.Point(4, 124)
        Me.btnMinus5b.Name = "btnMinus5b"
        Me.btnMinus5b.Size = New System.Drawing.Size(28, 23)
        Me.btnMinus5b.TabIndex = 15
        Me.btnMinus5b.Text = "5"
        Me.btnPlus2b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus2b.Location = New System.Drawing.Point(44, 100)
        Me.btnPlus2b.Name = "btnPlus2b"
        Me.btnPlus2b.Size = New System.Drawing.Size(28, 23)
        Me.btnPlus2b.TabIndex = 15
        Me.btnPlus2b.Text = "2"
        Me.btnFastReviewb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFastReviewb.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnFastReviewb.Location = New System.Drawing.Point(0, 64)
        Me.btnFastReviewb.Name = "btnFastReviewb"
        Me.btnFastReviewb.Size = New System.Drawing.Size(34, 23)
        Me.btnFastReviewb.TabIndex = 14
        Me.btnFastReviewb.Text = "vv"
        Me.ttpDescription.SetToolTip(Me.btnFastReviewb, "Play Speed = 0.5x.")
        Me.btnFastCueb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFastCueb.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnFastCueb.Location = New System.Drawing.Point(38, 64)
        Me.btnFastCueb.Name = "btnFastCueb"
        Me.btnFastCueb.Size = New System.Drawing.Size(34, 23)
        Me.btnFastCueb.TabIndex = 13
        Me.btnFastCueb.Text = "ww"
        Me.ttpDescription.SetToolTip(Me.btnFastCueb, "Play Speed = 2x.")
        Me.btnPlayb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlayb.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnPlayb.Location = New System.Drawing.Point(48, 16)
        Me.btnPlayb.Name = "btnPlayb"
        Me.btnPlayb.Size = New System.Drawing.Size(24, 23)
        Me.btnPlayb.TabIndex = 10
        Me.btnPlayb.Text = "u"
        Me.btnEndb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEndb.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnEndb.Location = New System.Drawing.Point(38, 40)
        Me.btnEndb.Name = "btnEndb"
        Me.btnEndb.Size = New System.Drawing.Size(34, 23)
        Me.btnEndb.TabIndex = 12
        Me.btnEndb.Text = "uu"
        Me.ttpDescription.SetToolTip(Me.btnEndb, "Goto end.")
        Me.btnStartb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartb.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnStartb.Location = New System.Drawing.Point(0, 40)
        Me.btnStartb.Name = "btnStartb"
        Me.btnStartb.Size = New System.Drawing.Size(34, 23)
        Me.btnStartb.TabIndex = 11
        Me.btnStartb.Text = "tt"
        Me.ttpDescription.SetToolTip(Me.btnStartb, "Goto start.")
        Me.btnPauseb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPauseb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPauseb.Location = New System.Drawing.Point(24, 16)
        Me.btnPauseb.Name = "btnPauseb"
        Me.btnPauseb.Size = New System.Drawing.Size(24, 23)
        Me.btnPauseb.TabIndex = 9
        Me.btnPauseb.Text = "||"
        Me.btnStopb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStopb.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnStopb.Location = New System.Drawing.Point(0, 16)
        Me.btnStopb.Name = "btnStopb"
        Me.btnStopb.Size = New System.Drawing.Size(24, 23)
        Me.btnStopb.TabIndex = 8
        Me.btnStopb.Text = "n"
        Me.lblPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlus.Location = New System.Drawing.Point(48, 80)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(24, 23)
        Me.lblPlus.TabIndex = 16
        Me.lblPlus.Text = "+ s"
        Me.lblPlus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinus.Location = New System.Drawing.Point(4, 80)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(28, 23)
        Me.lblMinus.TabIndex = 16
        Me.lblMinus.Text = "- s"
        Me.lblMinus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPlus5b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus5b.Location = New System.Drawing.Point(44, 124)
        Me.btnPlus5b.Name = "btnPlus5b"
        Me.btnPlus5b.Size = New System.Drawing.Size(28, 23)
        Me.btnPlus5b.TabIndex = 15
        Me.btnPlus5b.Text = "5"
        Me.btnPlus10b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus10b.Location = New System.Drawing.Point(44, 148)
        Me.btnPlus10b.Name = "btnPlus10b"
        Me.btnPlus10b.Size = New System.Drawing.Size(28, 23)
        Me.btnPlus10b.TabIndex = 15
        Me.btnPlus10b.Text = "10"
        Me.tb1WebPublish.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb1WebPublish.Controls.Add(Me.btnCreateSync2)
        Me.tb1WebPublish.Controls.Add(Me.tabPreviewProperties)
        Me.tb1WebPublish.Controls.Add(Me.btnGenerateLocalHtml)
        Me.tb1WebPublish.Controls.Add(Me.tabPlayerHtml)
        Me.tb1WebPublish.Controls.Add(Me.lbxChoosePlayer)
        Me.tb1WebPublish.Controls.Add(Me.btnGenerateWebHtml)
        Me.tb1WebPublish.Location = New System.Drawing.Point(4, 25)
        Me.tb1WebPublish.Name = "tb1WebPublish"
        Me.tb1WebPublish.Size = New System.Drawing.Size(876, 511)
        Me.tb1WebPublish.TabIndex = 0
        Me.tb1WebPublish.Text = "Web Publish"
        Me.btnCreateSync2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateSync2.Location = New System.Drawing.Point(368, 0)
        Me.btnCreateSync2.Name = "btnCreateSync2"
        Me.btnCreateSync2.Size = New System.Drawing.Size(74, 40)
        Me.btnCreateSync2.TabIndex = 8
        Me.btnCreateSync2.Text = "Create Sync"
        Me.tabPreviewProperties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tabPreviewProperties.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabPreviewProperties.Controls.Add(Me.tabPreview)
        Me.tabPreviewProperties.Controls.Add(Me.tabRealProperties)
        Me.tabPreviewProperties.Location = New System.Drawing.Point(-4, 42)
        Me.tabPreviewProperties.Name = "tabPreviewProperties"
        Me.tabPreviewProperties.SelectedIndex = 0
        Me.tabPreviewProperties.Size = New System.Drawing.Size(448, 464)
        Me.tabPreviewProperties.TabIndex = 7
        Me.tabPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPreview.Controls.Add(Me.axbChoosePlayerPreview)
        Me.tabPreview.Location = New System.Drawing.Point(4, 25)
        Me.tabPreview.Name = "tabPreview"
        Me.tabPreview.Size = New System.Drawing.Size(440, 435)
        Me.tabPreview.TabIndex = 0
        Me.tabPreview.Text = "Choose Player Preview"
        Me.axbChoosePlayerPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.axbChoosePlayerPreview.ContainingControl = Me
        Me.axbChoosePlayerPreview.Enabled = True
        Me.axbChoosePlayerPreview.Location = New System.Drawing.Point(4, 4)
        Me.axbChoosePlayerPreview.OcxState = CType(resources.GetObject("axbChoosePlayerPreview.OcxState"), System.Windows.Forms.AxHost.State)
        Me.axbChoosePlayerPreview.Size = New System.Drawing.Size(428, 425)
        Me.axbChoosePlayerPreview.TabIndex = 0
        Me.tabRealProperties.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRealProperties.Controls.Add(Me.txtWebUrl)
        Me.tabRealProperties.Controls.Add(Me.lblWebUrl)
        Me.tabRealProperties.Controls.Add(Me.gbxRealAppearance)
        Me.tabRealProperties.Controls.Add(Me.gbxRealDomNames)
        Me.tabRealProperties.Controls.Add(Me.gbxRealTextProperties)
        Me.tabRealProperties.Controls.Add(Me.chkRealUpdateToDefaults)
        Me.tabRealProperties.Controls.Add(Me.gbxRealFiles)
        Me.tabRealProperties.Location = New System.Drawing.Point(4, 25)
        Me.tabRealProperties.Name = "tabRealProperties"
        Me.tabRealProperties.Size = New System.Drawing.Size(440, 435)
        Me.tabRealProperties.TabIndex = 1
        Me.tabRealProperties.Text = "Real Properties"
        Me.txtWebUrl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWebUrl.Location = New System.Drawing.Point(234, 0)
        Me.txtWebUrl.Name = "txtWebUrl"
        Me.txtWebUrl.Size = New System.Drawing.Size(202, 20)
        Me.txtWebUrl.TabIndex = 9
        Me.txtWebUrl.Text = "http://"
        Me.lblWebUrl.Location = New System.Drawing.Point(180, 3)
        Me.lblWebUrl.Name = "lblWebUrl"
        Me.lblWebUrl.Size = New System.Drawing.Size(56, 16)
        Me.lblWebUrl.TabIndex = 8
        Me.lblWebUrl.Text = "Web URL"
        Me.ttpDescription.SetToolTip(Me.lblWebUrl, "You MUST enter the COMPLETE web path up to where you will upload your files. They" & _
                " must ALL be in the same directory.")
        Me.gbxRealAppearance.Controls.Add(Me.btnRealNojava)
        Me.gbxRealAppearance.Controls.Add(Me.btnRealMaintainaspect)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealLeftCaptionMargin)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealTopCaptionMargin)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealLeftAudioMargin)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealTopAudioMargin)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealHeightCaptionRegion)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealHeightAudioRegion)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealWidthCaptionRegion)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealWidthAudioRegion)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealNumLoop)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealHeight)
        Me.gbxRealAppearance.Controls.Add(Me.c1nudRealWidth)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealBackgroundcolor)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealWidthCaptionRegion)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealHeightCaptionRegion)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealLeftCaptionMargin)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealTopCaptionMargin)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealHeightAudioRegion)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealWidthAudioRegion)
        Me.gbxRealAppearance.Controls.Add(Me.cbxRealBackgroundcolor)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealHeight)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealWidth)
        Me.gbxRealAppearance.Controls.Add(Me.btnRealLoop)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealNumLoop)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealLoop)
        Me.gbxRealAppearance.Controls.Add(Me.cbxRealControls)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealControls)
        Me.gbxRealAppearance.Controls.Add(Me.btnRealAutostart)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealAutostart)
        Me.gbxRealAppearance.Controls.Add(Me.cbxRealType)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealType)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealMaintainaspect)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealCenter)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealNojava)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealNologo)
        Me.gbxRealAppearance.Controls.Add(Me.btnRealNologo)
        Me.gbxRealAppearance.Controls.Add(Me.btnRealCenter)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealTopAudioMargin)
        Me.gbxRealAppearance.Controls.Add(Me.chkRealLeftAudioMargin)
        Me.gbxRealAppearance.Location = New System.Drawing.Point(-4, 128)
        Me.gbxRealAppearance.Name = "gbxRealAppearance"
        Me.gbxRealAppearance.Size = New System.Drawing.Size(440, 196)
        Me.gbxRealAppearance.TabIndex = 60
        Me.gbxRealAppearance.TabStop = False
        Me.gbxRealAppearance.Text = "Appearance, Position and Controls"
        Me.btnRealNojava.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRealNojava.Location = New System.Drawing.Point(238, 132)
        Me.btnRealNojava.Name = "btnRealNojava"
        Me.btnRealNojava.Size = New System.Drawing.Size(44, 20)
        Me.btnRealNojava.TabIndex = 53
        Me.btnRealNojava.Text = "False"
        Me.btnRealMaintainaspect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRealMaintainaspect.Location = New System.Drawing.Point(238, 152)
        Me.btnRealMaintainaspect.Name = "btnRealMaintainaspect"
        Me.btnRealMaintainaspect.Size = New System.Drawing.Size(44, 20)
        Me.btnRealMaintainaspect.TabIndex = 53
        Me.btnRealMaintainaspect.Text = "False"
        Me.c1nudRealLeftCaptionMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealLeftCaptionMargin.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealLeftCaptionMargin.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealLeftCaptionMargin.Location = New System.Drawing.Point(380, 74)
        Me.c1nudRealLeftCaptionMargin.Name = "c1nudRealLeftCaptionMargin"
        Me.c1nudRealLeftCaptionMargin.Size = New System.Drawing.Size(58, 20)
        Me.c1nudRealLeftCaptionMargin.TabIndex = 58
        Me.c1nudRealLeftCaptionMargin.Tag = Nothing
        Me.c1nudRealLeftCaptionMargin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealTopCaptionMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealTopCaptionMargin.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealTopCaptionMargin.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealTopCaptionMargin.Location = New System.Drawing.Point(380, 94)
        Me.c1nudRealTopCaptionMargin.Name = "c1nudRealTopCaptionMargin"
        Me.c1nudRealTopCaptionMargin.Size = New System.Drawing.Size(58, 20)
        Me.c1nudRealTopCaptionMargin.TabIndex = 58
        Me.c1nudRealTopCaptionMargin.Tag = Nothing
        Me.c1nudRealTopCaptionMargin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealLeftAudioMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealLeftAudioMargin.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealLeftAudioMargin.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealLeftAudioMargin.Location = New System.Drawing.Point(380, 34)
        Me.c1nudRealLeftAudioMargin.Name = "c1nudRealLeftAudioMargin"
        Me.c1nudRealLeftAudioMargin.Size = New System.Drawing.Size(58, 20)
        Me.c1nudRealLeftAudioMargin.TabIndex = 58
        Me.c1nudRealLeftAudioMargin.Tag = Nothing
        Me.c1nudRealLeftAudioMargin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealTopAudioMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealTopAudioMargin.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealTopAudioMargin.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealTopAudioMargin.Location = New System.Drawing.Point(380, 54)
        Me.c1nudRealTopAudioMargin.Name = "c1nudRealTopAudioMargin"
        Me.c1nudRealTopAudioMargin.Size = New System.Drawing.Size(58, 20)
        Me.c1nudRealTopAudioMargin.TabIndex = 58
        Me.c1nudRealTopAudioMargin.Tag = Nothing
        Me.c1nudRealTopAudioMargin.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealHeightCaptionRegion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealHeightCaptionRegion.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealHeightCaptionRegion.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealHeightCaptionRegion.Location = New System.Drawing.Point(218, 94)
        Me.c1nudRealHeightCaptionRegion.Name = "c1nudRealHeightCaptionRegion"
        Me.c1nudRealHeightCaptionRegion.Size = New System.Drawing.Size(64, 20)
        Me.c1nudRealHeightCaptionRegion.TabIndex = 58
        Me.c1nudRealHeightCaptionRegion.Tag = Nothing
        Me.c1nudRealHeightCaptionRegion.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealHeightAudioRegion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealHeightAudioRegion.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealHeightAudioRegion.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealHeightAudioRegion.Location = New System.Drawing.Point(218, 54)
        Me.c1nudRealHeightAudioRegion.Name = "c1nudRealHeightAudioRegion"
        Me.c1nudRealHeightAudioRegion.Size = New System.Drawing.Size(64, 20)
        Me.c1nudRealHeightAudioRegion.TabIndex = 58
        Me.c1nudRealHeightAudioRegion.Tag = Nothing
        Me.c1nudRealHeightAudioRegion.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealWidthCaptionRegion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealWidthCaptionRegion.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealWidthCaptionRegion.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealWidthCaptionRegion.Location = New System.Drawing.Point(218, 74)
        Me.c1nudRealWidthCaptionRegion.Name = "c1nudRealWidthCaptionRegion"
        Me.c1nudRealWidthCaptionRegion.Size = New System.Drawing.Size(64, 20)
        Me.c1nudRealWidthCaptionRegion.TabIndex = 58
        Me.c1nudRealWidthCaptionRegion.Tag = Nothing
        Me.c1nudRealWidthCaptionRegion.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealWidthAudioRegion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealWidthAudioRegion.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealWidthAudioRegion.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealWidthAudioRegion.Location = New System.Drawing.Point(218, 34)
        Me.c1nudRealWidthAudioRegion.Name = "c1nudRealWidthAudioRegion"
        Me.c1nudRealWidthAudioRegion.Size = New System.Drawing.Size(64, 20)
        Me.c1nudRealWidthAudioRegion.TabIndex = 58
        Me.c1nudRealWidthAudioRegion.Tag = Nothing
        Me.c1nudRealWidthAudioRegion.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealNumLoop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealNumLoop.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealNumLoop.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealNumLoop.Location = New System.Drawing.Point(62, 92)
        Me.c1nudRealNumLoop.Name = "c1nudRealNumLoop"
        Me.c1nudRealNumLoop.Size = New System.Drawing.Size(68, 20)
        Me.c1nudRealNumLoop.TabIndex = 58
        Me.c1nudRealNumLoop.Tag = Nothing
        Me.c1nudRealNumLoop.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealHeight.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealHeight.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealHeight.Location = New System.Drawing.Point(62, 52)
        Me.c1nudRealHeight.Name = "c1nudRealHeight"
        Me.c1nudRealHeight.Size = New System.Drawing.Size(68, 20)
        Me.c1nudRealHeight.TabIndex = 59
        Me.c1nudRealHeight.Tag = Nothing
        Me.c1nudRealHeight.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.c1nudRealWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealWidth.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealWidth.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealWidth.Location = New System.Drawing.Point(62, 32)
        Me.c1nudRealWidth.Name = "c1nudRealWidth"
        Me.c1nudRealWidth.Size = New System.Drawing.Size(68, 20)
        Me.c1nudRealWidth.TabIndex = 58
        Me.c1nudRealWidth.Tag = Nothing
        Me.c1nudRealWidth.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.chkRealBackgroundcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealBackgroundcolor.Location = New System.Drawing.Point(4, 16)
        Me.chkRealBackgroundcolor.Name = "chkRealBackgroundcolor"
        Me.chkRealBackgroundcolor.Size = New System.Drawing.Size(116, 16)
        Me.chkRealBackgroundcolor.TabIndex = 20
        Me.chkRealBackgroundcolor.Text = "Background"
        Me.ttpDescription.SetToolTip(Me.chkRealBackgroundcolor, "Set the matte color for the presentation.")
        Me.chkRealWidthCaptionRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealWidthCaptionRegion.Location = New System.Drawing.Point(132, 76)
        Me.chkRealWidthCaptionRegion.Name = "chkRealWidthCaptionRegion"
        Me.chkRealWidthCaptionRegion.Size = New System.Drawing.Size(96, 16)
        Me.chkRealWidthCaptionRegion.TabIndex = 35
        Me.chkRealWidthCaptionRegion.Text = "Caption Width"
        Me.chkRealHeightCaptionRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealHeightCaptionRegion.Location = New System.Drawing.Point(132, 96)
        Me.chkRealHeightCaptionRegion.Name = "chkRealHeightCaptionRegion"
        Me.chkRealHeightCaptionRegion.Size = New System.Drawing.Size(100, 16)
        Me.chkRealHeightCaptionRegion.TabIndex = 34
        Me.chkRealHeightCaptionRegion.Text = "Caption Height"
        Me.chkRealLeftCaptionMargin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealLeftCaptionMargin.Location = New System.Drawing.Point(284, 76)
        Me.chkRealLeftCaptionMargin.Name = "chkRealLeftCaptionMargin"
        Me.chkRealLeftCaptionMargin.Size = New System.Drawing.Size(104, 16)
        Me.chkRealLeftCaptionMargin.TabIndex = 31
        Me.chkRealLeftCaptionMargin.Text = "Left Cap Margin"
        Me.chkRealTopCaptionMargin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTopCaptionMargin.Location = New System.Drawing.Point(284, 96)
        Me.chkRealTopCaptionMargin.Name = "chkRealTopCaptionMargin"
        Me.chkRealTopCaptionMargin.Size = New System.Drawing.Size(104, 16)
        Me.chkRealTopCaptionMargin.TabIndex = 30
        Me.chkRealTopCaptionMargin.Text = "Top Cap Margin"
        Me.chkRealHeightAudioRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealHeightAudioRegion.Location = New System.Drawing.Point(132, 56)
        Me.chkRealHeightAudioRegion.Name = "chkRealHeightAudioRegion"
        Me.chkRealHeightAudioRegion.Size = New System.Drawing.Size(88, 16)
        Me.chkRealHeightAudioRegion.TabIndex = 28
        Me.chkRealHeightAudioRegion.Text = "Media Height"
        Me.chkRealWidthAudioRegion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealWidthAudioRegion.Location = New System.Drawing.Point(132, 36)
        Me.chkRealWidthAudioRegion.Name = "chkRealWidthAudioRegion"
        Me.chkRealWidthAudioRegion.Size = New System.Drawing.Size(88, 16)
        Me.chkRealWidthAudioRegion.TabIndex = 26
        Me.chkRealWidthAudioRegion.Text = "Media Width"
        Me.cbxRealBackgroundcolor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRealBackgroundcolor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxRealBackgroundcolor.Items.AddRange(New Object() {"aqua", "black", "blue", "fuchsia", "gray", "green", "lime", "maroon", "navy", "olive", "purple", "red", "silver", "teal", "white", "yellow", "#000000", "#000080", "#0000FF", "#008000", "#008080", "#00FF00", "#00FFFF", "#800000", "#800080", "#808000", "#808080", "#C0C0C0", "#FF0000", "#FF00FF", "#FFFF00", "#FFFFFF"})
        Me.cbxRealBackgroundcolor.Location = New System.Drawing.Point(130, 12)
        Me.cbxRealBackgroundcolor.Name = "cbxRealBackgroundcolor"
        Me.cbxRealBackgroundcolor.Size = New System.Drawing.Size(144, 21)
        Me.cbxRealBackgroundcolor.TabIndex = 21
        Me.chkRealHeight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealHeight.Location = New System.Drawing.Point(4, 56)
        Me.chkRealHeight.Name = "chkRealHeight"
        Me.chkRealHeight.Size = New System.Drawing.Size(68, 16)
        Me.chkRealHeight.TabIndex = 7
        Me.chkRealHeight.Text = "Height"
        Me.chkRealWidth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealWidth.Location = New System.Drawing.Point(4, 36)
        Me.chkRealWidth.Name = "chkRealWidth"
        Me.chkRealWidth.Size = New System.Drawing.Size(64, 16)
        Me.chkRealWidth.TabIndex = 4
        Me.chkRealWidth.Text = "Width"
        Me.btnRealLoop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRealLoop.Location = New System.Drawing.Point(82, 72)
        Me.btnRealLoop.Name = "btnRealLoop"
        Me.btnRealLoop.Size = New System.Drawing.Size(48, 20)
        Me.btnRealLoop.TabIndex = 57
        Me.btnRealLoop.Text = "False"
        Me.chkRealNumLoop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealNumLoop.Location = New System.Drawing.Point(4, 96)
        Me.chkRealNumLoop.Name = "chkRealNumLoop"
        Me.chkRealNumLoop.Size = New System.Drawing.Size(76, 16)
        Me.chkRealNumLoop.TabIndex = 56
        Me.chkRealNumLoop.Text = "# Loops"
        Me.ttpDescription.SetToolTip(Me.chkRealNumLoop, "Set Loop to true and # of Loops to 0 for infinite looping.")
        Me.chkRealLoop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealLoop.Location = New System.Drawing.Point(4, 76)
        Me.chkRealLoop.Name = "chkRealLoop"
        Me.chkRealLoop.Size = New System.Drawing.Size(68, 16)
        Me.chkRealLoop.TabIndex = 24
        Me.chkRealLoop.Text = "Loop"
        Me.ttpDescription.SetToolTip(Me.chkRealLoop, "Set Loop to true and # of Loops to 0 for infinite looping.")
        Me.cbxRealControls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRealControls.Items.AddRange(New Object() {"All", "ControlPanel", "FFCtrl", "HomeCtrl", "ImageWindow", "InfoPanel", "InfoVolumePanel", "MuteCtrl", "MuteVolume", "PauseButton", "PlayButton", "PlayOnlyButton", "PositionField", "PositionSlider", "RWCtrl", "StatusBar", "StatusField", "StopButton", "TACCtrl", "VolumeSlider"})
        Me.cbxRealControls.Location = New System.Drawing.Point(82, 172)
        Me.cbxRealControls.Name = "cbxRealControls"
        Me.cbxRealControls.Size = New System.Drawing.Size(124, 21)
        Me.cbxRealControls.TabIndex = 14
        Me.chkRealControls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealControls.Location = New System.Drawing.Point(4, 176)
        Me.chkRealControls.Name = "chkRealControls"
        Me.chkRealControls.Size = New System.Drawing.Size(68, 16)
        Me.chkRealControls.TabIndex = 13
        Me.chkRealControls.Text = "Controls"
        Me.ttpDescription.SetToolTip(Me.chkRealControls, "For advanced users. Choose ""ImageWindow"", ""ControlPanel"", ""All"", or ""PlayButton"" i" & _
                "f you aren't sure. A little bit of experimentation will help.")
        Me.btnRealAutostart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRealAutostart.Location = New System.Drawing.Point(82, 112)
        Me.btnRealAutostart.Name = "btnRealAutostart"
        Me.btnRealAutostart.Size = New System.Drawing.Size(48, 20)
        Me.btnRealAutostart.TabIndex = 53
        Me.btnRealAutostart.Text = "False"
        Me.chkRealAutostart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealAutostart.Location = New System.Drawing.Point(4, 116)
        Me.chkRealAutostart.Name = "chkRealAutostart"
        Me.chkRealAutostart.Size = New System.Drawing.Size(72, 16)
        Me.chkRealAutostart.TabIndex = 17
        Me.chkRealAutostart.Text = "Autostart"
        Me.ttpDescription.SetToolTip(Me.chkRealAutostart, "Player starts automatically when this is true.")
        Me.cbxRealType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList

    End Sub
End Class
