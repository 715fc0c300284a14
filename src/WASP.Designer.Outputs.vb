#Region " Imports Statements "
Imports Microsoft.Win32
Imports System.IO
#End Region

Partial Public Class WASP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WASP))

        '
        'c1nudRealTextSize
        '
        Me.c1nudRealTextSize.Name = "c1nudRealTextSize"
        Me.c1nudRealTextSize.Size = New System.Drawing.Size(116, 20)
        Me.c1nudRealTextSize.TabIndex = 58
        Me.c1nudRealTextSize.Tag = Nothing
        Me.c1nudRealTextSize.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'chkRealUpdateToDefaults
        '
        Me.chkRealUpdateToDefaults.Checked = True
        Me.chkRealUpdateToDefaults.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRealUpdateToDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealUpdateToDefaults.Location = New System.Drawing.Point(0, 2)
        Me.chkRealUpdateToDefaults.Name = "chkRealUpdateToDefaults"
        Me.chkRealUpdateToDefaults.Size = New System.Drawing.Size(192, 16)
        Me.chkRealUpdateToDefaults.TabIndex = 52
        Me.chkRealUpdateToDefaults.Text = "Update field display on uncheck?"
        Me.ttpDescription.SetToolTip(Me.chkRealUpdateToDefaults, "Check this box to reset the field with the default value. Unchecked fields always" & _
                " use default values.")
        '
        'gbxRealFiles
        '
        Me.gbxRealFiles.Controls.Add(Me.txtRealAudioTarget)
        Me.gbxRealFiles.Controls.Add(Me.txtRealTextTarget)
        Me.gbxRealFiles.Controls.Add(Me.chkRealTextTarget)
        Me.gbxRealFiles.Controls.Add(Me.txtRealAudioSrc)
        Me.gbxRealFiles.Controls.Add(Me.txtRealRealTextSrc)
        Me.gbxRealFiles.Controls.Add(Me.chkRealAudioSrc)
        Me.gbxRealFiles.Controls.Add(Me.chkRealRealTextSrc)
        Me.gbxRealFiles.Controls.Add(Me.btnOpenRealRealTextSrc)
        Me.gbxRealFiles.Controls.Add(Me.btnOpenRealAudioSrc)
        Me.gbxRealFiles.Controls.Add(Me.chkRealAudioTarget)
        Me.gbxRealFiles.Controls.Add(Me.chkRealSmilTarget)
        Me.gbxRealFiles.Controls.Add(Me.txtRealSmilTarget)
        Me.gbxRealFiles.Location = New System.Drawing.Point(0, 50)
        Me.gbxRealFiles.Name = "gbxRealFiles"
        Me.gbxRealFiles.Size = New System.Drawing.Size(436, 70)
        Me.gbxRealFiles.TabIndex = 58
        Me.gbxRealFiles.TabStop = False
        Me.gbxRealFiles.Text = "Real Files"
        '
        'txtRealAudioTarget
        '
        Me.txtRealAudioTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealAudioTarget.Location = New System.Drawing.Point(340, 28)
        Me.txtRealAudioTarget.Name = "txtRealAudioTarget"
        Me.txtRealAudioTarget.Size = New System.Drawing.Size(94, 20)
        Me.txtRealAudioTarget.TabIndex = 57
        Me.txtRealAudioTarget.Text = ""
        '
        'txtRealTextTarget
        '
        Me.txtRealTextTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealTextTarget.Location = New System.Drawing.Point(340, 8)
        Me.txtRealTextTarget.Name = "txtRealTextTarget"
        Me.txtRealTextTarget.Size = New System.Drawing.Size(94, 20)
        Me.txtRealTextTarget.TabIndex = 57
        Me.txtRealTextTarget.Text = ""
        '
        'chkRealTextTarget
        '
        Me.chkRealTextTarget.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTextTarget.Location = New System.Drawing.Point(244, 12)
        Me.chkRealTextTarget.Name = "chkRealTextTarget"
        Me.chkRealTextTarget.Size = New System.Drawing.Size(104, 16)
        Me.chkRealTextTarget.TabIndex = 56
        Me.chkRealTextTarget.Text = "RealText Target"
        '
        'txtRealAudioSrc
        '
        Me.txtRealAudioSrc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealAudioSrc.Location = New System.Drawing.Point(100, 30)
        Me.txtRealAudioSrc.Name = "txtRealAudioSrc"
        Me.txtRealAudioSrc.ReadOnly = True
        Me.txtRealAudioSrc.Size = New System.Drawing.Size(110, 20)
        Me.txtRealAudioSrc.TabIndex = 41
        Me.txtRealAudioSrc.Text = "Media Source File"
        '
        'txtRealRealTextSrc
        '
        Me.txtRealRealTextSrc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealRealTextSrc.Location = New System.Drawing.Point(100, 10)
        Me.txtRealRealTextSrc.Name = "txtRealRealTextSrc"
        Me.txtRealRealTextSrc.ReadOnly = True
        Me.txtRealRealTextSrc.Size = New System.Drawing.Size(110, 20)
        Me.txtRealRealTextSrc.TabIndex = 40
        Me.txtRealRealTextSrc.Text = "Real Text File"
        '
        'chkRealAudioSrc
        '
        Me.chkRealAudioSrc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealAudioSrc.Location = New System.Drawing.Point(0, 34)
        Me.chkRealAudioSrc.Name = "chkRealAudioSrc"
        Me.chkRealAudioSrc.Size = New System.Drawing.Size(104, 16)
        Me.chkRealAudioSrc.TabIndex = 39
        Me.chkRealAudioSrc.Text = "Media Source"
        Me.ttpDescription.SetToolTip(Me.chkRealAudioSrc, "By default, this is the file loaded in the AudioWASP player above.")
        '
        'chkRealRealTextSrc
        '
        Me.chkRealRealTextSrc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealRealTextSrc.Location = New System.Drawing.Point(0, 14)
        Me.chkRealRealTextSrc.Name = "chkRealRealTextSrc"
        Me.chkRealRealTextSrc.Size = New System.Drawing.Size(112, 16)
        Me.chkRealRealTextSrc.TabIndex = 38
        Me.chkRealRealTextSrc.Text = "RealText Source"
        Me.ttpDescription.SetToolTip(Me.chkRealRealTextSrc, "By default, this is the last RealText file you created with AudioWASP.")
        '
        'btnOpenRealRealTextSrc
        '
        Me.btnOpenRealRealTextSrc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenRealRealTextSrc.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenRealRealTextSrc.Location = New System.Drawing.Point(210, 10)
        Me.btnOpenRealRealTextSrc.Name = "btnOpenRealRealTextSrc"
        Me.btnOpenRealRealTextSrc.Size = New System.Drawing.Size(32, 20)
        Me.btnOpenRealRealTextSrc.TabIndex = 55
        Me.btnOpenRealRealTextSrc.Text = "1"
        '
        'btnOpenRealAudioSrc
        '
        Me.btnOpenRealAudioSrc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenRealAudioSrc.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenRealAudioSrc.Location = New System.Drawing.Point(210, 30)
        Me.btnOpenRealAudioSrc.Name = "btnOpenRealAudioSrc"
        Me.btnOpenRealAudioSrc.Size = New System.Drawing.Size(32, 20)
        Me.btnOpenRealAudioSrc.TabIndex = 55
        Me.btnOpenRealAudioSrc.Text = "1"
        '
        'chkRealAudioTarget
        '
        Me.chkRealAudioTarget.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealAudioTarget.Location = New System.Drawing.Point(244, 32)
        Me.chkRealAudioTarget.Name = "chkRealAudioTarget"
        Me.chkRealAudioTarget.Size = New System.Drawing.Size(100, 16)
        Me.chkRealAudioTarget.TabIndex = 56
        Me.chkRealAudioTarget.Text = "Media Target"
        '
        'chkRealSmilTarget
        '
        Me.chkRealSmilTarget.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealSmilTarget.Location = New System.Drawing.Point(244, 50)
        Me.chkRealSmilTarget.Name = "chkRealSmilTarget"
        Me.chkRealSmilTarget.Size = New System.Drawing.Size(94, 16)
        Me.chkRealSmilTarget.TabIndex = 56
        Me.chkRealSmilTarget.Text = "SMIL Target"
        '
        'txtRealSmilTarget
        '
        Me.txtRealSmilTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealSmilTarget.Location = New System.Drawing.Point(340, 48)
        Me.txtRealSmilTarget.Name = "txtRealSmilTarget"
        Me.txtRealSmilTarget.Size = New System.Drawing.Size(94, 20)
        Me.txtRealSmilTarget.TabIndex = 57
        Me.txtRealSmilTarget.Text = ""
        '
        'btnGenerateLocalHtml
        '
        Me.btnGenerateLocalHtml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateLocalHtml.Location = New System.Drawing.Point(200, 0)
        Me.btnGenerateLocalHtml.Name = "btnGenerateLocalHtml"
        Me.btnGenerateLocalHtml.Size = New System.Drawing.Size(168, 20)
        Me.btnGenerateLocalHtml.TabIndex = 5
        Me.btnGenerateLocalHtml.Text = "Generate Local Player HTML"
        Me.ttpDescription.SetToolTip(Me.btnGenerateLocalHtml, "Click to generate files you can use on your computer.")
        '
        'tabPlayerHtml
        '
        Me.tabPlayerHtml.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabPlayerHtml.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabPlayerHtml.Controls.Add(Me.tb2HtmlPreview)
        Me.tabPlayerHtml.Controls.Add(Me.tb1Html)
        Me.tabPlayerHtml.Controls.Add(Me.tabSmil)
        Me.tabPlayerHtml.Controls.Add(Me.tabRealText)
        Me.tabPlayerHtml.Controls.Add(Me.tabQuickTimeText)
        Me.tabPlayerHtml.Controls.Add(Me.tabSami)
        Me.tabPlayerHtml.Location = New System.Drawing.Point(444, 4)
        Me.tabPlayerHtml.Name = "tabPlayerHtml"
        Me.tabPlayerHtml.SelectedIndex = 0
        Me.tabPlayerHtml.Size = New System.Drawing.Size(430, 503)
        Me.tabPlayerHtml.TabIndex = 4
        '
        'tb2HtmlPreview
        '
        Me.tb2HtmlPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb2HtmlPreview.Controls.Add(Me.axbPlayerHtml)
        Me.tb2HtmlPreview.Location = New System.Drawing.Point(4, 25)
        Me.tb2HtmlPreview.Name = "tb2HtmlPreview"
        Me.tb2HtmlPreview.Size = New System.Drawing.Size(422, 474)
        Me.tb2HtmlPreview.TabIndex = 1
        Me.tb2HtmlPreview.Text = "HTML Preview"
        '
        'tb1Html
        '
        Me.tb1Html.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tb1Html.Controls.Add(Me.btnSaveHtml)
        Me.tb1Html.Controls.Add(Me.rtxHtml)
        Me.tb1Html.Location = New System.Drawing.Point(4, 25)
        Me.tb1Html.Name = "tb1Html"
        Me.tb1Html.Size = New System.Drawing.Size(422, 474)
        Me.tb1Html.TabIndex = 0
        Me.tb1Html.Text = "HTML"
        '
        'btnSaveHtml
        '
        Me.btnSaveHtml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveHtml.Location = New System.Drawing.Point(8, 8)
        Me.btnSaveHtml.Name = "btnSaveHtml"
        Me.btnSaveHtml.Size = New System.Drawing.Size(100, 23)
        Me.btnSaveHtml.TabIndex = 8
        Me.btnSaveHtml.Text = "Save HTML"
        '
        'rtxHtml
        '
        Me.rtxHtml.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtxHtml.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxHtml.Location = New System.Drawing.Point(0, 40)
        Me.rtxHtml.Name = "rtxHtml"
        Me.rtxHtml.Size = New System.Drawing.Size(420, 429)
        Me.rtxHtml.TabIndex = 0
        Me.rtxHtml.Text = ""
        '
        'tabSmil
        '
        Me.tabSmil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabSmil.Controls.Add(Me.btnSaveSmil)
        Me.tabSmil.Controls.Add(Me.rtxSmil)
        Me.tabSmil.Controls.Add(Me.btnOpenRealSmilSrc)
        Me.tabSmil.Controls.Add(Me.txtRealSrc)
        Me.tabSmil.Controls.Add(Me.chkRealSrc)
        Me.tabSmil.Location = New System.Drawing.Point(4, 25)
        Me.tabSmil.Name = "tabSmil"
        Me.tabSmil.Size = New System.Drawing.Size(422, 474)
        Me.tabSmil.TabIndex = 2
        Me.tabSmil.Text = "SMIL"
        '
        'btnSaveSmil
        '
        Me.btnSaveSmil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveSmil.Location = New System.Drawing.Point(8, 8)
        Me.btnSaveSmil.Name = "btnSaveSmil"
        Me.btnSaveSmil.TabIndex = 1
        Me.btnSaveSmil.Text = "Save SMIL"
        '
        'rtxSmil
        '
        Me.rtxSmil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtxSmil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxSmil.Location = New System.Drawing.Point(0, 40)
        Me.rtxSmil.Name = "rtxSmil"
        Me.rtxSmil.Size = New System.Drawing.Size(420, 429)
        Me.rtxSmil.TabIndex = 0
        Me.rtxSmil.Text = ""
        '
        'btnOpenRealSmilSrc
        '
        Me.btnOpenRealSmilSrc.Enabled = False
        Me.btnOpenRealSmilSrc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpenRealSmilSrc.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenRealSmilSrc.Location = New System.Drawing.Point(224, 8)
        Me.btnOpenRealSmilSrc.Name = "btnOpenRealSmilSrc"
        Me.btnOpenRealSmilSrc.Size = New System.Drawing.Size(32, 20)
        Me.btnOpenRealSmilSrc.TabIndex = 55
        Me.btnOpenRealSmilSrc.Text = "1"
        Me.btnOpenRealSmilSrc.Visible = False
        '
        'txtRealSrc
        '
        Me.txtRealSrc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealSrc.Enabled = False
        Me.txtRealSrc.Location = New System.Drawing.Point(176, 8)
        Me.txtRealSrc.Name = "txtRealSrc"
        Me.txtRealSrc.Size = New System.Drawing.Size(44, 20)
        Me.txtRealSrc.TabIndex = 10
        Me.txtRealSrc.Text = "file.smil"
        Me.txtRealSrc.Visible = False
        '
        'chkRealSrc
        '
        Me.chkRealSrc.Enabled = False
        Me.chkRealSrc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealSrc.Location = New System.Drawing.Point(100, 12)
        Me.chkRealSrc.Name = "chkRealSrc"
        Me.chkRealSrc.Size = New System.Drawing.Size(84, 16)
        Me.chkRealSrc.TabIndex = 9
        Me.chkRealSrc.Text = "Smil Source"
        Me.ttpDescription.SetToolTip(Me.chkRealSrc, "This is generated automatically for you.")
        Me.chkRealSrc.Visible = False
        '
        'tabRealText
        '
        Me.tabRealText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRealText.Controls.Add(Me.btnSaveRealText)
        Me.tabRealText.Controls.Add(Me.rtxRealText)
        Me.tabRealText.Location = New System.Drawing.Point(4, 25)
        Me.tabRealText.Name = "tabRealText"
        Me.tabRealText.Size = New System.Drawing.Size(422, 474)
        Me.tabRealText.TabIndex = 3
        Me.tabRealText.Text = "RealText"
        '
        'btnSaveRealText
        '
        Me.btnSaveRealText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveRealText.Location = New System.Drawing.Point(8, 8)
        Me.btnSaveRealText.Name = "btnSaveRealText"
        Me.btnSaveRealText.Size = New System.Drawing.Size(92, 23)
        Me.btnSaveRealText.TabIndex = 25
        Me.btnSaveRealText.Text = "Save RealText"
        '
        'rtxRealText
        '
        Me.rtxRealText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtxRealText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxRealText.Location = New System.Drawing.Point(0, 40)
        Me.rtxRealText.Name = "rtxRealText"
        Me.rtxRealText.Size = New System.Drawing.Size(420, 429)
        Me.rtxRealText.TabIndex = 24
        Me.rtxRealText.Text = ""
        '
        'tabQuickTimeText
        '
        Me.tabQuickTimeText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabQuickTimeText.Controls.Add(Me.btnSaveQuickTimeText)
        Me.tabQuickTimeText.Controls.Add(Me.rtxQuickTimeText)
        Me.tabQuickTimeText.Location = New System.Drawing.Point(4, 25)
        Me.tabQuickTimeText.Name = "tabQuickTimeText"
        Me.tabQuickTimeText.Size = New System.Drawing.Size(422, 474)
        Me.tabQuickTimeText.TabIndex = 5
        Me.tabQuickTimeText.Text = "QuickTime Text"
        '
        'btnSaveQuickTimeText
        '
        Me.btnSaveQuickTimeText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveQuickTimeText.Location = New System.Drawing.Point(8, 8)
        Me.btnSaveQuickTimeText.Name = "btnSaveQuickTimeText"
        Me.btnSaveQuickTimeText.Size = New System.Drawing.Size(128, 23)
        Me.btnSaveQuickTimeText.TabIndex = 26
        Me.btnSaveQuickTimeText.Text = "Save QuickTime Text"
        '
        'rtxQuickTimeText
        '
        Me.rtxQuickTimeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtxQuickTimeText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxQuickTimeText.Location = New System.Drawing.Point(0, 40)
        Me.rtxQuickTimeText.Name = "rtxQuickTimeText"
        Me.rtxQuickTimeText.Size = New System.Drawing.Size(420, 429)
        Me.rtxQuickTimeText.TabIndex = 25
        Me.rtxQuickTimeText.Text = ""
        '
        'tabSami
        '
        Me.tabSami.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabSami.Controls.Add(Me.btnSaveSami)
        Me.tabSami.Controls.Add(Me.rtxSami)
        Me.tabSami.Location = New System.Drawing.Point(4, 25)
        Me.tabSami.Name = "tabSami"
        Me.tabSami.Size = New System.Drawing.Size(422, 474)
        Me.tabSami.TabIndex = 4
        Me.tabSami.Text = "SAMI"
        '
        'btnSaveSami
        '
        Me.btnSaveSami.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveSami.Location = New System.Drawing.Point(8, 8)
        Me.btnSaveSami.Name = "btnSaveSami"
        Me.btnSaveSami.TabIndex = 26
        Me.btnSaveSami.Text = "Save SAMI"
        '
        'rtxSami
        '
        Me.rtxSami.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtxSami.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxSami.Location = New System.Drawing.Point(0, 40)
        Me.rtxSami.Name = "rtxSami"
        Me.rtxSami.Size = New System.Drawing.Size(420, 429)
        Me.rtxSami.TabIndex = 25
        Me.rtxSami.Text = ""
        '
        'lbxChoosePlayer
        '
        Me.lbxChoosePlayer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbxChoosePlayer.Items.AddRange(New Object() {"-- Choose Player --", "RealPlayer Template  01"})
        Me.lbxChoosePlayer.Location = New System.Drawing.Point(0, 0)
        Me.lbxChoosePlayer.Name = "lbxChoosePlayer"
        Me.lbxChoosePlayer.Size = New System.Drawing.Size(196, 41)
        Me.lbxChoosePlayer.TabIndex = 1
        '
        'btnGenerateWebHtml
        '
        Me.btnGenerateWebHtml.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateWebHtml.Location = New System.Drawing.Point(200, 20)
        Me.btnGenerateWebHtml.Name = "btnGenerateWebHtml"
        Me.btnGenerateWebHtml.Size = New System.Drawing.Size(168, 20)
        Me.btnGenerateWebHtml.TabIndex = 5
        Me.btnGenerateWebHtml.Text = "Generate Web Player HTML"
        Me.ttpDescription.SetToolTip(Me.btnGenerateWebHtml, "Click to generate code for your web site.")
        '
        'sbrStatus
        '
        Me.sbrStatus.Location = New System.Drawing.Point(0, 647)
        Me.sbrStatus.Name = "sbrStatus"
        Me.sbrStatus.Size = New System.Drawing.Size(884, 22)
        Me.sbrStatus.TabIndex = 13
        Me.sbrStatus.Text = "Ready"
        '
        'dlgOpenAudio
        '
        Me.dlgOpenAudio.Filter = "Audio Files|*.wav;*.mp3;*.mpa;*.wma;*.au;*.snd;*.aif;*.aifc;*.aiff|Video Files|*.a" & _
            "vi;*.wmv|Movie Files|*.mpeg;*.mpg;*.m1v;*.mp2;*.mpe|Media Files|*.asf;*.wm;*.wma" & _
            ";*.wmv;*.wma|All Valid Types|*.wmv;*.wma;*.wm;*.wav;*.snd;*.mpg;*.mpeg;*.mpe;*.mp" & _
            "a;*.mp3;*.mp2;*.m1v;*.avi;*.au;*.asf;*.aiff;*.aifc;*.aif|All Files|*.*"
        Me.dlgOpenAudio.Title = "Open Audio, Video, and Media Files"
        '
        'tmrAudio
        '
        Me.tmrAudio.Interval = 1
        '
        'dlgOpenLyrics
        '
        Me.dlgOpenLyrics.Filter = "Text (txt)|*.txt"
        Me.dlgOpenLyrics.Title = "Open Lyrics"
        '
        'dlgSaveSami
        '
        Me.dlgSaveSami.Filter = "SAMI files (*.smi)|*.smi"
        Me.dlgSaveSami.Title = "Save SAMI file"
        '
        'dlgSaveSync
        '
        Me.dlgSaveSync.Filter = "WASP Sync Project (*.wasp)|*.wasp;*.wsp|Comma Seperated Values (*.csv)|*.csv|Text" & _
            " (*.txt)|*.txt"
        Me.dlgSaveSync.Title = "Save Sync Project"
        '
        'dlgOpenRealSmilSrc
        '
        Me.dlgOpenRealSmilSrc.Filter = "SMIL Files (*.smil)|*.smil"
        Me.dlgOpenRealSmilSrc.Title = "Open Real SMIL File"
        '
        'dlgOpenRealRealTextSrc
        '
        Me.dlgOpenRealRealTextSrc.Filter = "RealText Files (*.rt)|*.rt"
        Me.dlgOpenRealRealTextSrc.Title = "Open RealText File"
        '
        'dlgOpenRealAudioSrc
        '
        Me.dlgOpenRealAudioSrc.Filter = "Real Media Files (*.ra, *.rm, *.rmvb)|*.ra;*.rm;*.rmvb;|Audio Files (*.wav, *.m" & _
            "p3, *.mpa, *.ra, *.rm, *.wma, *.au, *.snd, *.aif, *.aifc, *.aiff)|*.wav;*.mp3;*.mp" & _
            "a;*.ra;*.rm;*.wma;*.au;*.snd;*.aif;*.aifc;*.aiff;|Video Files (*.avi, *.wmv, *.rm" & _
            ", *.rmvb)|*.avi;*.wmv;*.rm;*.rmvb;|Movie Files (*.mpeg, *.mpg, *.m1v, *.mp2, *.mp" & _
            "e, *.rm)|*.mpeg;*.mpg;*.m1v;*.mp2;*.mpe;*.rm;|Media Files (*.asf, *.wm, *.wma, *." & _
            "wmv, *.wma)|*.asf;*.wm;*.wma;*.wmv;*.wma;|All Valid Types|*.wmv;*.wma;*.wm;*.wav;" & _
            "*.snd;*.mpg;*.mpeg;*.mpe;*.mpa;*.mp3;*.mp2;*.m1v;*.avi;*.au;*.asf;*.aiff;*.aifc;*" & _
            ".aif;*.ra;*.rm;*.rmvb;|All Files|*.*|All Real Comatible Files (*.wm, *.acp, *.aif" & _
            ", *.aiff, *.asf, *.asx, *.au, *.avi, *.dat, *.gif, *.htm, *.html, *.jpg, *.lnk, *." & _
            "m3u, *.m4a, *.m4p, *.mov, *.mp1, *.mp2, *.mp3, *.mpa, *.mpeg, *.mpg, *.mpga , *.p" & _
            "ls, *.png, *.qt, *.ra, *.ram, *.rax, *.rm, *.rmj, *.rmm, *.rmp, *.rms, *.rmvb, *." & _
            "rmx, *.rp, *.rt, *.rtx, *.rv, *.rvx, *.sdp, *.smi, *.smil, *.swf, *.url, *.wav, *" & _
            ".wax, *.wma, *.wmv, *.wmx, *.wvx, *.xpl )|*.wm;*.acp;*.aif;*.aiff;*.asf;*.asx;*.a" & _
            "u;*.avi;*.dat;*.gif;*.htm;*.html;*.jpg;*.lnk;*.m3u;*.m4a;*.m4p;*.mov;*.mp1;*.mp2;" & _
            "*.mp3;*.mpa;*.mpeg;*.mpg;*.mpga ;*.pls;*.png;*.qt;*.ra;*.ram;*.rax;*.rm;*.rmj;*.r" & _
            "mm;*.rmp;*.rms;*.rmvb;*.rmx;*.rp;*.rt;*.rtx;*.rv;*.rvx;*.sdp;*.smi;*.smil;*.swf;*" & _
            ".url;*.wav;*.wax;*.wma;*.wmv;*.wmx;*.wvx;*.xpl"
        Me.dlgOpenRealAudioSrc.Title = "Open Real Audio File"
        '
        'dlgSaveRealText
        '
        Me.dlgSaveRealText.Filter = "RealText Files (*.rt)|*.rt"
        Me.dlgSaveRealText.Title = "Save RealText File"
        '
        'dlgSaveQuickTimeText
        '
        Me.dlgSaveQuickTimeText.Filter = "QuickTime Text (*.txt)|*.txt"
        Me.dlgSaveQuickTimeText.Title = "Save QuickTime Text"
        '
        'dlgSaveHtml
        '
        Me.dlgSaveHtml.Filter = "HTML Files (*.htm, *.html)|*.htm;*.html;|Includes (*.inc, *.cfm, *.shtml, *.stm, *." & _
            "shtm, *.incl)|*.inc;*.cfm;*.shtml;*.stm;*.shtm;*.incl;|Server Side Script Files " & _
            "(*.asp, *.aspx, *.php, *.php3, *.php4, *.jsp, *.cfm, *.cgi, *.pl|*.asp;*.aspx;*.p" & _
            "hp;*.php3;*.php4;*.jsp;*.cfm;*.cgi;*.pl;|Text File (*.txt)|*.txt;|All Files (*.*)" & _
            "|*.*"
        Me.dlgSaveHtml.Title = "Save HTML"
        '
        'dlgSaveSmil
        '
        Me.dlgSaveSmil.Filter = "SMIL Files (*.smil)|*.smil"
        Me.dlgSaveSmil.Title = "Save SMIL File"
        '
        'tmrExit
        '
        Me.tmrExit.Interval = 1
        '
        'dlgOpenWasp
        '
        Me.dlgOpenWasp.Filter = "Audio WASP Files (*.wasp)|*.wasp"
        Me.dlgOpenWasp.Title = "Open Audio WASP File"
        '
        'WASP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(884, 669)
        Me.Controls.Add(Me.sbrStatus)
        Me.Controls.Add(Me.tabWorkSpace)
        Me.Controls.Add(Me.gbxTransport)
        Me.Controls.Add(Me.wmpPlayer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(892, 703)
        Me.Name = "WASP"
        Me.Text = "Audio WASP"
        CType(Me.trkRatea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkVolumea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkBalancea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxTransport.ResumeLayout(False)
        CType(Me.vboLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkAudioPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.axbPlayerHtml, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wmpPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabWorkSpace.ResumeLayout(False)
        Me.tb2AudioSync.ResumeLayout(False)
        Me.gbxLyricsControl.ResumeLayout(False)
        Me.gbxTransportb.ResumeLayout(False)
        Me.tb1WebPublish.ResumeLayout(False)
        Me.tabPreviewProperties.ResumeLayout(False)
        Me.tabPreview.ResumeLayout(False)
        CType(Me.axbChoosePlayerPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabRealProperties.ResumeLayout(False)
        Me.gbxRealAppearance.ResumeLayout(False)
        CType(Me.c1nudRealLeftCaptionMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealTopCaptionMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealLeftAudioMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealTopAudioMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealHeightCaptionRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealHeightAudioRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealWidthCaptionRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealWidthAudioRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealNumLoop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxRealDomNames.ResumeLayout(False)
        Me.gbxRealTextProperties.ResumeLayout(False)
        CType(Me.c1nudRealTitleSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1nudRealTextSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxRealFiles.ResumeLayout(False)
        Me.tabPlayerHtml.ResumeLayout(False)
        Me.tb2HtmlPreview.ResumeLayout(False)
        Me.tb1Html.ResumeLayout(False)
        Me.tabSmil.ResumeLayout(False)
        Me.tabRealText.ResumeLayout(False)
        Me.tabQuickTimeText.ResumeLayout(False)
        Me.tabSami.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
