Option Strict On
Option Explicit On 


Partial Public Class WASP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Lays out the Real Properties controls that InitializeComponentPart2 adds to their group
    ''' boxes: the rest of the appearance group, the DOM names and the RealText properties.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        '
        'cbxRealType
        '
        Me.cbxRealType.Items.AddRange(New Object() {"audio/x-pn-realaudio-plugin", "audio/x-pn-realaudio", "audio/vnd.rn-realaudio", "video/vnd.rn-realvideo", "application/vnd.rn-realmedia"})
        Me.cbxRealType.Location = New System.Drawing.Point(262, 172)
        Me.cbxRealType.Name = "cbxRealType"
        Me.cbxRealType.Size = New System.Drawing.Size(174, 21)
        Me.cbxRealType.TabIndex = 16
        '
        'chkRealType
        '
        Me.chkRealType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealType.Location = New System.Drawing.Point(212, 176)
        Me.chkRealType.Name = "chkRealType"
        Me.chkRealType.Size = New System.Drawing.Size(48, 16)
        Me.chkRealType.TabIndex = 15
        Me.chkRealType.Text = "Type"
        Me.ttpDescription.SetToolTip(Me.chkRealType, "The MIME type the page gives the player.")
        '
        'chkRealMaintainaspect
        '
        Me.chkRealMaintainaspect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealMaintainaspect.Location = New System.Drawing.Point(132, 156)
        Me.chkRealMaintainaspect.Name = "chkRealMaintainaspect"
        Me.chkRealMaintainaspect.Size = New System.Drawing.Size(104, 16)
        Me.chkRealMaintainaspect.TabIndex = 52
        Me.chkRealMaintainaspect.Text = "Maintain Aspect"
        Me.ttpDescription.SetToolTip(Me.chkRealMaintainaspect, "Keep the proportions of the picture. Not together with Center.")
        '
        'chkRealCenter
        '
        Me.chkRealCenter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealCenter.Location = New System.Drawing.Point(4, 156)
        Me.chkRealCenter.Name = "chkRealCenter"
        Me.chkRealCenter.Size = New System.Drawing.Size(76, 16)
        Me.chkRealCenter.TabIndex = 51
        Me.chkRealCenter.Text = "Center"
        Me.ttpDescription.SetToolTip(Me.chkRealCenter, "Center the picture at its own size. Not together with Maintain Aspect.")
        '
        'chkRealNojava
        '
        Me.chkRealNojava.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealNojava.Location = New System.Drawing.Point(132, 136)
        Me.chkRealNojava.Name = "chkRealNojava"
        Me.chkRealNojava.Size = New System.Drawing.Size(100, 16)
        Me.chkRealNojava.TabIndex = 50
        Me.chkRealNojava.Text = "No Java"
        Me.ttpDescription.SetToolTip(Me.chkRealNojava, "Do not start the Java virtual machine for the player.")
        '
        'chkRealNologo
        '
        Me.chkRealNologo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealNologo.Location = New System.Drawing.Point(4, 136)
        Me.chkRealNologo.Name = "chkRealNologo"
        Me.chkRealNologo.Size = New System.Drawing.Size(76, 16)
        Me.chkRealNologo.TabIndex = 49
        Me.chkRealNologo.Text = "No Logo"
        Me.ttpDescription.SetToolTip(Me.chkRealNologo, "Hide the player's logo while nothing plays.")
        '
        'btnRealNologo
        '
        Me.btnRealNologo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRealNologo.Location = New System.Drawing.Point(82, 132)
        Me.btnRealNologo.Name = "btnRealNologo"
        Me.btnRealNologo.Size = New System.Drawing.Size(48, 20)
        Me.btnRealNologo.TabIndex = 54
        Me.btnRealNologo.Text = "False"
        '
        'btnRealCenter
        '
        Me.btnRealCenter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRealCenter.Location = New System.Drawing.Point(82, 152)
        Me.btnRealCenter.Name = "btnRealCenter"
        Me.btnRealCenter.Size = New System.Drawing.Size(48, 20)
        Me.btnRealCenter.TabIndex = 55
        Me.btnRealCenter.Text = "False"
        '
        'chkRealTopAudioMargin
        '
        Me.chkRealTopAudioMargin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTopAudioMargin.Location = New System.Drawing.Point(284, 56)
        Me.chkRealTopAudioMargin.Name = "chkRealTopAudioMargin"
        Me.chkRealTopAudioMargin.Size = New System.Drawing.Size(96, 16)
        Me.chkRealTopAudioMargin.TabIndex = 32
        Me.chkRealTopAudioMargin.Text = "Media Top"
        '
        'chkRealLeftAudioMargin
        '
        Me.chkRealLeftAudioMargin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealLeftAudioMargin.Location = New System.Drawing.Point(284, 36)
        Me.chkRealLeftAudioMargin.Name = "chkRealLeftAudioMargin"
        Me.chkRealLeftAudioMargin.Size = New System.Drawing.Size(96, 16)
        Me.chkRealLeftAudioMargin.TabIndex = 33
        Me.chkRealLeftAudioMargin.Text = "Media Left"
        '
        'gbxRealDomNames
        '
        Me.gbxRealDomNames.Controls.Add(Me.txtRealConsole)
        Me.gbxRealDomNames.Controls.Add(Me.chkRealConsole)
        Me.gbxRealDomNames.Controls.Add(Me.txtRealName)
        Me.gbxRealDomNames.Controls.Add(Me.chkRealName)
        Me.gbxRealDomNames.Controls.Add(Me.txtRealID)
        Me.gbxRealDomNames.Controls.Add(Me.chkRealID)
        Me.gbxRealDomNames.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxRealDomNames.Location = New System.Drawing.Point(-4, 18)
        Me.gbxRealDomNames.Name = "gbxRealDomNames"
        Me.gbxRealDomNames.Size = New System.Drawing.Size(440, 32)
        Me.gbxRealDomNames.TabIndex = 59
        Me.gbxRealDomNames.TabStop = False
        Me.gbxRealDomNames.Text = "DOM Names"
        '
        'txtRealConsole
        '
        Me.txtRealConsole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealConsole.Location = New System.Drawing.Point(338, 10)
        Me.txtRealConsole.Name = "txtRealConsole"
        Me.txtRealConsole.Size = New System.Drawing.Size(98, 20)
        Me.txtRealConsole.TabIndex = 5
        Me.txtRealConsole.Text = ""
        '
        'chkRealConsole
        '
        Me.chkRealConsole.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealConsole.Location = New System.Drawing.Point(276, 12)
        Me.chkRealConsole.Name = "chkRealConsole"
        Me.chkRealConsole.Size = New System.Drawing.Size(62, 16)
        Me.chkRealConsole.TabIndex = 4
        Me.chkRealConsole.Text = "Console"
        Me.ttpDescription.SetToolTip(Me.chkRealConsole, "Players with the same console name share their controls.")
        '
        'txtRealName
        '
        Me.txtRealName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealName.Location = New System.Drawing.Point(196, 10)
        Me.txtRealName.Name = "txtRealName"
        Me.txtRealName.Size = New System.Drawing.Size(76, 20)
        Me.txtRealName.TabIndex = 3
        Me.txtRealName.Text = ""
        '
        'chkRealName
        '
        Me.chkRealName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealName.Location = New System.Drawing.Point(144, 12)
        Me.chkRealName.Name = "chkRealName"
        Me.chkRealName.Size = New System.Drawing.Size(52, 16)
        Me.chkRealName.TabIndex = 2
        Me.chkRealName.Text = "Name"
        '
        'txtRealID
        '
        Me.txtRealID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRealID.Location = New System.Drawing.Point(40, 10)
        Me.txtRealID.Name = "txtRealID"
        Me.txtRealID.Size = New System.Drawing.Size(100, 20)
        Me.txtRealID.TabIndex = 1
        Me.txtRealID.Text = ""
        '
        'chkRealID
        '
        Me.chkRealID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealID.Location = New System.Drawing.Point(4, 12)
        Me.chkRealID.Name = "chkRealID"
        Me.chkRealID.Size = New System.Drawing.Size(36, 16)
        Me.chkRealID.TabIndex = 0
        Me.chkRealID.Text = "ID"
        Me.ttpDescription.SetToolTip(Me.chkRealID, "The name the page's script uses for the player.")
        '
        'gbxRealTextProperties
        '
        Me.gbxRealTextProperties.Controls.Add(Me.btnRealWordwrap)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealMediaBackgroundcolor)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealTitleFontFace)
        Me.gbxRealTextProperties.Controls.Add(Me.cbxRealTitleFontFace)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealTextSize)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealTextColor)
        Me.gbxRealTextProperties.Controls.Add(Me.cbxRealTextColor)
        Me.gbxRealTextProperties.Controls.Add(Me.cbxRealTextFontFace)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealTextFontFace)
        Me.gbxRealTextProperties.Controls.Add(Me.cbxRealTitleColor)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealTitleColor)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealWordWrap)
        Me.gbxRealTextProperties.Controls.Add(Me.chkRealTitleSize)
        Me.gbxRealTextProperties.Controls.Add(Me.cbxRealMediaBackgroundcolor)
        Me.gbxRealTextProperties.Controls.Add(Me.c1nudRealTitleSize)
        Me.gbxRealTextProperties.Controls.Add(Me.c1nudRealTextSize)
        Me.gbxRealTextProperties.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.gbxRealTextProperties.Location = New System.Drawing.Point(-4, 324)
        Me.gbxRealTextProperties.Name = "gbxRealTextProperties"
        Me.gbxRealTextProperties.Size = New System.Drawing.Size(440, 108)
        Me.gbxRealTextProperties.TabIndex = 61
        Me.gbxRealTextProperties.TabStop = False
        Me.gbxRealTextProperties.Text = "RealText Properties"
        '
        'btnRealWordwrap
        '
        Me.btnRealWordwrap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRealWordwrap.Location = New System.Drawing.Point(100, 82)
        Me.btnRealWordwrap.Name = "btnRealWordwrap"
        Me.btnRealWordwrap.Size = New System.Drawing.Size(48, 20)
        Me.btnRealWordwrap.TabIndex = 14
        Me.btnRealWordwrap.Text = "False"
        '
        'chkRealMediaBackgroundcolor
        '
        Me.chkRealMediaBackgroundcolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealMediaBackgroundcolor.Location = New System.Drawing.Point(220, 86)
        Me.chkRealMediaBackgroundcolor.Name = "chkRealMediaBackgroundcolor"
        Me.chkRealMediaBackgroundcolor.Size = New System.Drawing.Size(96, 16)
        Me.chkRealMediaBackgroundcolor.TabIndex = 15
        Me.chkRealMediaBackgroundcolor.Text = "Caption BG"
        Me.ttpDescription.SetToolTip(Me.chkRealMediaBackgroundcolor, "Set the background color of the caption region.")
        '
        'chkRealTitleFontFace
        '
        Me.chkRealTitleFontFace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTitleFontFace.Location = New System.Drawing.Point(4, 42)
        Me.chkRealTitleFontFace.Name = "chkRealTitleFontFace"
        Me.chkRealTitleFontFace.Size = New System.Drawing.Size(96, 16)
        Me.chkRealTitleFontFace.TabIndex = 4
        Me.chkRealTitleFontFace.Text = "Title Font"
        '
        'cbxRealTitleFontFace
        '
        Me.cbxRealTitleFontFace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRealTitleFontFace.Items.AddRange(New Object() {"Arial", "Courier New", "Georgia", "Tahoma", "Times New Roman", "Verdana"})
        Me.cbxRealTitleFontFace.Location = New System.Drawing.Point(100, 38)
        Me.cbxRealTitleFontFace.Name = "cbxRealTitleFontFace"
        Me.cbxRealTitleFontFace.Size = New System.Drawing.Size(112, 21)
        Me.cbxRealTitleFontFace.TabIndex = 5
        '
        'chkRealTextSize
        '
        Me.chkRealTextSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTextSize.Location = New System.Drawing.Point(220, 64)
        Me.chkRealTextSize.Name = "chkRealTextSize"
        Me.chkRealTextSize.Size = New System.Drawing.Size(96, 16)
        Me.chkRealTextSize.TabIndex = 10
        Me.chkRealTextSize.Text = "Text Size"
        '
        'chkRealTextColor
        '
        Me.chkRealTextColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTextColor.Location = New System.Drawing.Point(220, 20)
        Me.chkRealTextColor.Name = "chkRealTextColor"
        Me.chkRealTextColor.Size = New System.Drawing.Size(96, 16)
        Me.chkRealTextColor.TabIndex = 2
        Me.chkRealTextColor.Text = "Text Color"
        '
        'cbxRealTextColor
        '
        Me.cbxRealTextColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRealTextColor.Items.AddRange(New Object() {"aqua", "black", "blue", "fuchsia", "gray", "green", "lime", "maroon", "navy", "olive", "purple", "red", "silver", "teal", "white", "yellow", "#000000", "#000080", "#0000FF", "#008000", "#008080", "#00FF00", "#00FFFF", "#800000", "#800080", "#808000", "#808080", "#C0C0C0", "#FF0000", "#FF00FF", "#FFFF00", "#FFFFFF"})
        Me.cbxRealTextColor.Location = New System.Drawing.Point(316, 16)
        Me.cbxRealTextColor.Name = "cbxRealTextColor"
        Me.cbxRealTextColor.Size = New System.Drawing.Size(116, 21)
        Me.cbxRealTextColor.TabIndex = 3
        '
        'cbxRealTextFontFace
        '
        Me.cbxRealTextFontFace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRealTextFontFace.Items.AddRange(New Object() {"Arial", "Courier New", "Georgia", "Tahoma", "Times New Roman", "Verdana"})
        Me.cbxRealTextFontFace.Location = New System.Drawing.Point(316, 38)
        Me.cbxRealTextFontFace.Name = "cbxRealTextFontFace"
        Me.cbxRealTextFontFace.Size = New System.Drawing.Size(116, 21)
        Me.cbxRealTextFontFace.TabIndex = 7
        '
        'chkRealTextFontFace
        '
        Me.chkRealTextFontFace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTextFontFace.Location = New System.Drawing.Point(220, 42)
        Me.chkRealTextFontFace.Name = "chkRealTextFontFace"
        Me.chkRealTextFontFace.Size = New System.Drawing.Size(96, 16)
        Me.chkRealTextFontFace.TabIndex = 6
        Me.chkRealTextFontFace.Text = "Text Font"
        '
        'cbxRealTitleColor
        '
        Me.cbxRealTitleColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRealTitleColor.Items.AddRange(New Object() {"aqua", "black", "blue", "fuchsia", "gray", "green", "lime", "maroon", "navy", "olive", "purple", "red", "silver", "teal", "white", "yellow", "#000000", "#000080", "#0000FF", "#008000", "#008080", "#00FF00", "#00FFFF", "#800000", "#800080", "#808000", "#808080", "#C0C0C0", "#FF0000", "#FF00FF", "#FFFF00", "#FFFFFF"})
        Me.cbxRealTitleColor.Location = New System.Drawing.Point(100, 16)
        Me.cbxRealTitleColor.Name = "cbxRealTitleColor"
        Me.cbxRealTitleColor.Size = New System.Drawing.Size(112, 21)
        Me.cbxRealTitleColor.TabIndex = 1
        '
        'chkRealTitleColor
        '
        Me.chkRealTitleColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTitleColor.Location = New System.Drawing.Point(4, 20)
        Me.chkRealTitleColor.Name = "chkRealTitleColor"
        Me.chkRealTitleColor.Size = New System.Drawing.Size(96, 16)
        Me.chkRealTitleColor.TabIndex = 0
        Me.chkRealTitleColor.Text = "Title Color"
        '
        'chkRealWordWrap
        '
        Me.chkRealWordWrap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealWordWrap.Location = New System.Drawing.Point(4, 86)
        Me.chkRealWordWrap.Name = "chkRealWordWrap"
        Me.chkRealWordWrap.Size = New System.Drawing.Size(96, 16)
        Me.chkRealWordWrap.TabIndex = 12
        Me.chkRealWordWrap.Text = "Word Wrap"
        Me.ttpDescription.SetToolTip(Me.chkRealWordWrap, "Wrap the captions at the edge of the caption region.")
        '
        'chkRealTitleSize
        '
        Me.chkRealTitleSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRealTitleSize.Location = New System.Drawing.Point(4, 64)
        Me.chkRealTitleSize.Name = "chkRealTitleSize"
        Me.chkRealTitleSize.Size = New System.Drawing.Size(96, 16)
        Me.chkRealTitleSize.TabIndex = 8
        Me.chkRealTitleSize.Text = "Title Size"
        '
        'cbxRealMediaBackgroundcolor
        '
        Me.cbxRealMediaBackgroundcolor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRealMediaBackgroundcolor.Items.AddRange(New Object() {"aqua", "black", "blue", "fuchsia", "gray", "green", "lime", "maroon", "navy", "olive", "purple", "red", "silver", "teal", "white", "yellow", "#000000", "#000080", "#0000FF", "#008000", "#008080", "#00FF00", "#00FFFF", "#800000", "#800080", "#808000", "#808080", "#C0C0C0", "#FF0000", "#FF00FF", "#FFFF00", "#FFFFFF"})
        Me.cbxRealMediaBackgroundcolor.Location = New System.Drawing.Point(316, 82)
        Me.cbxRealMediaBackgroundcolor.Name = "cbxRealMediaBackgroundcolor"
        Me.cbxRealMediaBackgroundcolor.Size = New System.Drawing.Size(116, 21)
        Me.cbxRealMediaBackgroundcolor.TabIndex = 16
        '
        'c1nudRealTitleSize
        '
        Me.c1nudRealTitleSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealTitleSize.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealTitleSize.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealTitleSize.Location = New System.Drawing.Point(100, 60)
        Me.c1nudRealTitleSize.Name = "c1nudRealTitleSize"
        Me.c1nudRealTitleSize.Size = New System.Drawing.Size(112, 20)
        Me.c1nudRealTitleSize.TabIndex = 9
        Me.c1nudRealTitleSize.Tag = Nothing
        Me.c1nudRealTitleSize.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'c1nudRealTextSize
        '
        Me.c1nudRealTextSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.c1nudRealTextSize.CalculatorButtonStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1nudRealTextSize.Increment = New Decimal(New Integer() {1, 0, 0, 0})
        Me.c1nudRealTextSize.Location = New System.Drawing.Point(316, 60)
    End Sub

#End Region


End Class
