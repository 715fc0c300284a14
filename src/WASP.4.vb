Partial Public Class [WASP]
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are WithEvents, so any method with a Handles clause naming one of them is
    ''' bound to it whenever the field is assigned. Assigning a different control to the field moves
    ''' those handlers to the new control. Leaving the field Nothing leaves them unbound. Friend
    ''' access lets any code in this assembly reach the fields directly, so renaming or removing one
    ''' needs a search of the whole assembly, not only this class.
    ''' </summary>
    Friend WithEvents chkRealNojava As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRealBackgroundcolor As System.Windows.Forms.ComboBox
    Friend WithEvents chkRealBackgroundcolor As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealNologo As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealCenter As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealMaintainaspect As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealLoop As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealWidthAudioRegion As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealHeightAudioRegion As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealTopCaptionMargin As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealLeftCaptionMargin As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealHeightCaptionRegion As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealWidthCaptionRegion As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealRealTextSrc As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealAudioSrc As System.Windows.Forms.CheckBox
    Friend WithEvents txtRealAudioSrc As System.Windows.Forms.TextBox
    Friend WithEvents chkRealWordWrap As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealTitleColor As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRealTitleColor As System.Windows.Forms.ComboBox
    Friend WithEvents chkRealTextColor As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRealTextColor As System.Windows.Forms.ComboBox
    Friend WithEvents chkRealTitleSize As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealTextSize As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRealTitleFontFace As System.Windows.Forms.ComboBox
    Friend WithEvents cbxRealTextFontFace As System.Windows.Forms.ComboBox
    Friend WithEvents chkRealTitleFontFace As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealTextFontFace As System.Windows.Forms.CheckBox
    Friend WithEvents chkRealUpdateToDefaults As System.Windows.Forms.CheckBox
    Friend WithEvents txtRealRealTextSrc As System.Windows.Forms.TextBox
    Friend WithEvents btnRealAutostart As System.Windows.Forms.Button
    Friend WithEvents btnRealNologo As System.Windows.Forms.Button
    Friend WithEvents btnRealNojava As System.Windows.Forms.Button
    Friend WithEvents btnRealCenter As System.Windows.Forms.Button
    Friend WithEvents btnRealMaintainaspect As System.Windows.Forms.Button
    Friend WithEvents btnRealWordwrap As System.Windows.Forms.Button
    ''' <summary>
    ''' Tab pages are only containers. The RichTextBox fields hold the content, so code that reads
    ''' or fills a tab works through those fields.
    ''' </summary>
    Friend WithEvents tabSmil As System.Windows.Forms.TabPage
    Friend WithEvents tabRealText As System.Windows.Forms.TabPage
    Friend WithEvents tabSami As System.Windows.Forms.TabPage
    Friend WithEvents rtxSami As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxRealText As System.Windows.Forms.RichTextBox
    Friend WithEvents tabQuickTimeText As System.Windows.Forms.TabPage
    Friend WithEvents rtxQuickTimeText As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxSmil As System.Windows.Forms.RichTextBox
    Friend WithEvents lblWebUrl As System.Windows.Forms.Label
    Friend WithEvents txtWebUrl As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveHtml As System.Windows.Forms.Button
    Friend WithEvents btnGenerateLocalHtml As System.Windows.Forms.Button
    Friend WithEvents gbxRealTextProperties As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenRealSmilSrc As System.Windows.Forms.Button
    Friend WithEvents btnOpenRealRealTextSrc As System.Windows.Forms.Button
End Class
