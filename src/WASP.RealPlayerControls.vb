' Event handlers keep three settings records in step with the Real player options panel.
' rpRealCustom mirrors what the editing controls show, rpRealDefault holds the defaults, and
' rpRealUse holds the effective value: the custom one when that setting's checkbox is ticked, the
' default one otherwise. Most settings have a checkbox handler and an editor handler (combo box,
' numeric box, text box, or a button whose Text reads "True" or "False"), and both recompute the
' same pair of fields. Centering and maintaining aspect are kept mutually exclusive through
' toggleRealCenterMaintainaspect. The two generate buttons copy the audio file into the preview
' folder before building the page.
Partial Public Class WASP
    Inherits System.Windows.Forms.Form

#Region " Real Player Controls "

    ''' <summary>
    ''' Shows the chosen colour on the checkbox's own text as a live preview, then stores the combo
    ''' text as the custom title colour.
    ''' </summary>
    Private Sub cbxRealTitleColor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealTitleColor.SelectedIndexChanged
        Me.chkRealTitleColor.ForeColor = System.Drawing.ColorTranslator.FromHtml(cbxRealTitleColor.Text)
        Me.rpRealCustom.strTitleColor = cbxRealTitleColor.Text
        ' The effective value follows the checkbox, so changing the colour while the box is
        ' unticked updates only rpRealCustom and leaves rpRealUse on the default.
        If chkRealTitleColor.Checked = True Then
            rpRealUse.strTitleColor = rpRealCustom.strTitleColor
        Else
            rpRealUse.strTitleColor = rpRealDefault.strTitleColor
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the effective text colour when its checkbox is toggled; the combo text is read
    ''' again so rpRealCustom matches the control.
    ''' </summary>
    Private Sub chkRealTextColor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTextColor.CheckedChanged
        ' The editor is reset only when the box is being cleared and chkRealUpdateToDefaults is
        ' ticked. If the default matches a list item, setting Text can also select it and run
        ' cbxRealTextColor_SelectedIndexChanged, which repeats the same writes.
        If chkRealTextColor.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.cbxRealTextColor.Text = rpRealDefault.strTextColor
        End If

        ' Custom is copied from the control even when the box is unticked. After a reset to
        ' defaults, rpRealCustom therefore also holds the default, and re-ticking the box keeps
        ' the default rather than the earlier custom value.
        Me.rpRealCustom.strTextColor = cbxRealTextColor.Text
        If chkRealTextColor.Checked = True Then
            rpRealUse.strTextColor = rpRealCustom.strTextColor
        Else
            rpRealUse.strTextColor = rpRealDefault.strTextColor
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the title colour handler: preview the colour on the checkbox, store it as
    ''' custom, then pick the effective value.
    ''' </summary>
    Private Sub cbxRealTextColor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealTextColor.SelectedIndexChanged
        Me.chkRealTextColor.ForeColor = System.Drawing.ColorTranslator.FromHtml(cbxRealTextColor.Text)

        Me.rpRealCustom.strTextColor = cbxRealTextColor.Text
        If chkRealTextColor.Checked = True Then
            rpRealUse.strTextColor = rpRealCustom.strTextColor
        Else
            rpRealUse.strTextColor = rpRealDefault.strTextColor
        End If
    End Sub

    ''' <summary>
    ''' Title font face checkbox: resets the combo to the default face when allowed, then chooses
    ''' between the custom and the default face.
    ''' </summary>
    Private Sub chkRealTitleFontFace_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTitleFontFace.CheckedChanged
        If chkRealTitleFontFace.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            cbxRealTitleFontFace.Text = rpRealDefault.strTitleFontFace
        End If

        rpRealCustom.strTitleFontFace = cbxRealTitleFontFace.Text
        If chkRealTitleFontFace.Checked = True Then
            rpRealUse.strTitleFontFace = _
                rpRealCustom.strTitleFontFace
        Else
            rpRealUse.strTitleFontFace = _
                rpRealDefault.strTitleFontFace
        End If
    End Sub

    Private Sub cbxRealTitleFontFace_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealTitleFontFace.SelectedIndexChanged
        ' FontConverter turns the combo text into a Font so the checkbox is drawn in the selected
        ' face, for example "Arial, 10pt" or a bare face name.
        Dim fcoFontConverter As FontConverter
        fcoFontConverter = New System.Drawing.FontConverter
        Me.chkRealTitleFontFace.Font = DirectCast(fcoFontConverter.ConvertFromString(cbxRealTitleFontFace.Text), Font)
        ' Only drops the local reference; the converted Font stays on the checkbox.
        fcoFontConverter = Nothing

        rpRealCustom.strTitleFontFace = cbxRealTitleFontFace.Text
        If chkRealTitleFontFace.Checked = True Then
            rpRealUse.strTitleFontFace = _
                rpRealCustom.strTitleFontFace
        Else
            rpRealUse.strTitleFontFace = _
                rpRealDefault.strTitleFontFace
        End If
    End Sub

    ''' <summary>
    ''' Body-text font face counterpart of chkRealTitleFontFace_CheckedChanged, working on
    ''' cbxRealTextFontFace.
    ''' </summary>
    Private Sub chkRealTextFontFace_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTextFontFace.CheckedChanged
        If chkRealTextFontFace.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            cbxRealTextFontFace.Text = rpRealDefault.strTextFontFace
        End If

        rpRealCustom.strTextFontFace = cbxRealTextFontFace.Text
        If chkRealTextFontFace.Checked = True Then
            rpRealUse.strTextFontFace = _
                rpRealCustom.strTextFontFace
        Else
            rpRealUse.strTextFontFace = _
                rpRealDefault.strTextFontFace
        End If
    End Sub

    ''' <summary>
    ''' Previews the chosen face on chkRealTextFontFace, then stores it before the checkbox decides
    ''' which face rpRealUse gets.
    ''' </summary>
    Private Sub cbxRealTextFontFace_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealTextFontFace.SelectedIndexChanged
        Dim fcoFontConverter As FontConverter
        fcoFontConverter = New System.Drawing.FontConverter
        Me.chkRealTextFontFace.Font = DirectCast(fcoFontConverter.ConvertFromString(cbxRealTextFontFace.Text), Font)
        fcoFontConverter = Nothing
        rpRealCustom.strTextFontFace = cbxRealTextFontFace.Text

        If chkRealTextFontFace.Checked = True Then
            rpRealUse.strTextFontFace = _
                rpRealCustom.strTextFontFace
        Else
            rpRealUse.strTextFontFace = _
                rpRealDefault.strTextFontFace
        End If
    End Sub

    ''' <summary>
    ''' Title size: the numeric box is reset to rpRealDefault.intTitleSize on untick when defaults
    ''' updating is on, then copied into custom.
    ''' </summary>
    Private Sub chkRealTitleSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTitleSize.CheckedChanged
        If chkRealTitleSize.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealTitleSize.Value = rpRealDefault.intTitleSize
        End If
        ' CInt rounds halves to even, so a value of 12.5 becomes 12 and 13.5 becomes 14.
        rpRealCustom.intTitleSize = CInt(Me.c1nudRealTitleSize.Value)

        If chkRealTitleSize.Checked = True Then
            rpRealUse.intTitleSize = rpRealCustom.intTitleSize
        Else
            rpRealUse.intTitleSize = rpRealDefault.intTitleSize
        End If
    End Sub

    ''' <summary>
    ''' Normalises typed input when focus leaves: the value is rounded to a whole number and
    ''' negatives are clamped. Example: -3.4 rounds to -3, then becomes 0; 12.5 rounds to 12 under
    ''' Math.Round's default to-even rule.
    ''' </summary>
    Private Sub c1nudRealTitleSize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealTitleSize.LostFocus
        Me.c1nudRealTitleSize.Value = Math.Round(Me.c1nudRealTitleSize.Value)
        If Me.c1nudRealTitleSize.Value < 0 Then
            Me.c1nudRealTitleSize.Value = 0
        End If

        ' Saved again here because the box's value may have changed through rounding or clamping
        ' above.
        rpRealCustom.intTitleSize = CInt(Me.c1nudRealTitleSize.Value)
        If chkRealTitleSize.Checked = True Then
            rpRealUse.intTitleSize = rpRealCustom.intTitleSize
        Else
            rpRealUse.intTitleSize = rpRealDefault.intTitleSize
        End If
    End Sub

    ''' <summary>
    ''' Text size checkbox, the same flow as chkRealTitleSize_CheckedChanged on c1nudRealTextSize.
    ''' </summary>
    Private Sub chkRealTextSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTextSize.CheckedChanged
        If chkRealTextSize.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.c1nudRealTextSize.Value = rpRealDefault.intTextSize
        End If

        rpRealCustom.intTextSize = CInt(Me.c1nudRealTextSize.Value)

        If chkRealTextSize.Checked = True Then
            rpRealUse.intTextSize = rpRealCustom.intTextSize
        Else
            rpRealUse.intTextSize = rpRealDefault.intTextSize
        End If
    End Sub

    ''' <summary>
    ''' Rounds and clamps the text size to a non-negative whole number on leaving the box, then
    ''' refreshes the custom and effective sizes.
    ''' </summary>
    Private Sub c1nudRealTextSize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealTextSize.LostFocus
        Me.c1nudRealTextSize.Value = Math.Round(Me.c1nudRealTextSize.Value)
        If Me.c1nudRealTextSize.Value < 0 Then
            Me.c1nudRealTextSize.Value = 0
        End If

        rpRealCustom.intTextSize = CInt(Me.c1nudRealTextSize.Value)

        If chkRealTextSize.Checked = True Then
            rpRealUse.intTextSize = rpRealCustom.intTextSize
        Else
            rpRealUse.intTextSize = rpRealDefault.intTextSize
        End If
    End Sub

    Private Sub subUpdateRealProperties()
    End Sub

    ''' <summary>
    ''' Player type checkbox: optionally restores the default type text, then selects custom or
    ''' default for rpRealUse.strType.
    ''' </summary>
    Private Sub chkRealType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealType.CheckedChanged
        If chkRealType.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.cbxRealType.Text = Me.rpRealDefault.strType
        End If

        Me.rpRealCustom.strType = Me.cbxRealType.Text
        If chkRealType.Checked = True Then
            rpRealUse.strType = rpRealCustom.strType
        Else
            rpRealUse.strType = rpRealDefault.strType
        End If
    End Sub

    ''' <summary>
    ''' Unlike the colour and font combos, there is no preview here; the combo text goes straight
    ''' into the custom type.
    ''' </summary>
    Private Sub cbxRealType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealType.SelectedIndexChanged
        Me.rpRealCustom.strType = Me.cbxRealType.Text
        If chkRealType.Checked = True Then
            rpRealUse.strType = rpRealCustom.strType
        Else
            rpRealUse.strType = rpRealDefault.strType
        End If
    End Sub

    ''' <summary>
    ''' Controls checkbox: same reset-then-choose pattern, applied to strControls.
    ''' </summary>
    Private Sub chkRealControls_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealControls.CheckedChanged
        If chkRealControls.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.cbxRealControls.Text = Me.rpRealDefault.strControls
        End If

        Me.rpRealCustom.strControls = Me.cbxRealControls.Text
        If chkRealControls.Checked = True Then
            rpRealUse.strControls = rpRealCustom.strControls
        Else
            rpRealUse.strControls = rpRealDefault.strControls
        End If
    End Sub

    ''' <summary>
    ''' Keeps the custom controls value equal to the combo text whenever the selection changes.
    ''' </summary>
    Private Sub cbxRealControls_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealControls.SelectedIndexChanged
        Me.rpRealCustom.strControls = Me.cbxRealControls.Text
        If chkRealControls.Checked = True Then
            rpRealUse.strControls = rpRealCustom.strControls
        Else
            rpRealUse.strControls = rpRealDefault.strControls
        End If
    End Sub

    ''' <summary>
    ''' Console checkbox: uses a free-text box, so the restored default can be any string, not only
    ''' a list item.
    ''' </summary>
    Private Sub chkRealConsole_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealConsole.CheckedChanged
        If chkRealConsole.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.txtRealConsole.Text = Me.rpRealDefault.strConsole
        End If

        Me.rpRealCustom.strConsole = Me.txtRealConsole.Text
        If chkRealConsole.Checked = True Then
            rpRealUse.strConsole = rpRealCustom.strConsole
        Else
            rpRealUse.strConsole = rpRealDefault.strConsole
        End If
    End Sub

    ''' <summary>
    ''' TextChanged fires on every edit, so rpRealCustom.strConsole follows the text box character
    ''' by character.
    ''' </summary>
    Private Sub txtRealConsole_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealConsole.TextChanged
        Me.rpRealCustom.strConsole = Me.txtRealConsole.Text
        If chkRealConsole.Checked = True Then
            rpRealUse.strConsole = rpRealCustom.strConsole
        Else
            rpRealUse.strConsole = rpRealDefault.strConsole
        End If
    End Sub

    ''' <summary>
    ''' Boolean settings keep their state in the button caption. CStr of a Boolean gives "True" or
    ''' "False", which CBool reads back; any other caption would make CBool throw
    ''' InvalidCastException.
    ''' </summary>
    Private Sub chkRealAutostart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealAutostart.CheckedChanged
        If chkRealAutostart.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.btnRealAutostart.Text = CStr(Me.rpRealDefault.blnAutostart)
        End If

        ' Parsed from the caption after any reset, so custom matches what the button shows.
        Me.rpRealCustom.blnAutostart = CBool(Me.btnRealAutostart.Text)
        If chkRealAutostart.Checked = True Then
            rpRealUse.blnAutostart = rpRealCustom.blnAutostart
        Else
            rpRealUse.blnAutostart = rpRealDefault.blnAutostart
        End If
    End Sub

    ''' <summary>
    ''' Each click flips the caption, for example "False" to "True", and the new state then flows
    ''' into custom and, if the box is ticked, into use.
    ''' </summary>
    Private Sub btnRealAutostart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRealAutostart.Click
        Me.btnRealAutostart.Text = (Not CBool(Me.btnRealAutostart.Text)).ToString
        Me.rpRealCustom.blnAutostart = CBool(Me.btnRealAutostart.Text)
        If chkRealAutostart.Checked = True Then
            rpRealUse.blnAutostart = rpRealCustom.blnAutostart
        Else
            rpRealUse.blnAutostart = rpRealDefault.blnAutostart
        End If
    End Sub

    ''' <summary>
    ''' No-logo checkbox, the same caption-based Boolean pattern as autostart.
    ''' </summary>
    Private Sub chkRealNologo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealNologo.CheckedChanged
        If chkRealNologo.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.btnRealNologo.Text = CStr(Me.rpRealDefault.blnNologo)
        End If

        Me.rpRealCustom.blnNologo = CBool(Me.btnRealNologo.Text)
        If chkRealNologo.Checked = True Then
            rpRealUse.blnNologo = rpRealCustom.blnNologo
        Else
            rpRealUse.blnNologo = rpRealDefault.blnNologo
        End If
    End Sub

    ''' <summary>
    ''' Flips the no-logo caption and recomputes the custom and effective flags.
    ''' </summary>
    Private Sub btnRealNologo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRealNologo.Click
        Me.btnRealNologo.Text = (Not CBool(Me.btnRealNologo.Text)).ToString
        Me.rpRealCustom.blnNologo = CBool(Me.btnRealNologo.Text)
        If chkRealNologo.Checked = True Then
            rpRealUse.blnNologo = rpRealCustom.blnNologo
        Else
            rpRealUse.blnNologo = rpRealDefault.blnNologo
        End If
    End Sub

    ''' <summary>
    ''' No-Java checkbox, handled like the other caption-based Boolean options.
    ''' </summary>
    Private Sub chkRealNojava_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealNojava.CheckedChanged
        If chkRealNojava.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.btnRealNojava.Text = CStr(Me.rpRealDefault.blnNojava)
        End If

        Me.rpRealCustom.blnNojava = CBool(Me.btnRealNojava.Text)
        If chkRealNojava.Checked = True Then
            rpRealUse.blnNojava = rpRealCustom.blnNojava
        Else
            rpRealUse.blnNojava = rpRealDefault.blnNojava
        End If
    End Sub

    ''' <summary>
    ''' Flips the no-Java caption, then updates custom and use the same way as the other toggles.
    ''' </summary>
    Private Sub btnRealNojava_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRealNojava.Click
        Me.btnRealNojava.Text = (Not CBool(Me.btnRealNojava.Text)).ToString
        Me.rpRealCustom.blnNojava = CBool(Me.btnRealNojava.Text)
        If chkRealNojava.Checked = True Then
            rpRealUse.blnNojava = rpRealCustom.blnNojava
        Else
            rpRealUse.blnNojava = rpRealDefault.blnNojava
        End If
    End Sub

    ''' <summary>
    ''' Centering checkbox: after the usual reset and choice, the exclusivity rule with
    ''' maintain-aspect is applied to the effective values.
    ''' </summary>
    Private Sub chkRealCenter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealCenter.CheckedChanged
        If chkRealCenter.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.btnRealCenter.Text = CStr(Me.rpRealDefault.blnCenter)
        End If

        Me.rpRealCustom.blnCenter = CBool(Me.btnRealCenter.Text)
        If chkRealCenter.Checked = True Then
            rpRealUse.blnCenter = rpRealCustom.blnCenter
        Else
            rpRealUse.blnCenter = rpRealDefault.blnCenter
        End If

        ' Runs last so it sees the freshly chosen rpRealUse.blnCenter.
        Me.toggleRealCenterMaintainaspect()
    End Sub

    ''' <summary>
    ''' Toggling centering on also switches maintain-aspect off in the caption, in custom and in
    ''' use.
    ''' </summary>
    Private Sub btnRealCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRealCenter.Click
        Me.btnRealCenter.Text = (Not CBool(Me.btnRealCenter.Text)).ToString
        Me.rpRealCustom.blnCenter = CBool(Me.btnRealCenter.Text)
        If chkRealCenter.Checked = True Then
            rpRealUse.blnCenter = rpRealCustom.blnCenter
        Else
            rpRealUse.blnCenter = rpRealDefault.blnCenter
        End If

        ' Only acts when centering became True. Example: caption False becomes True, so the
        ' maintain-aspect caption is set to Not True, "False", and both records drop the flag.
        ' That is done even if the maintain-aspect checkbox is unticked.
        If CBool(Me.btnRealCenter.Text) = True Then
            Me.btnRealMaintainaspect.Text = (Not CBool(Me.btnRealCenter.Text)).ToString
            Me.rpRealCustom.blnMaintainaspect = CBool(Me.btnRealMaintainaspect.Text)
            Me.rpRealUse.blnMaintainaspect = Me.rpRealCustom.blnMaintainaspect
        End If
        Me.toggleRealCenterMaintainaspect()
    End Sub

    ''' <summary>
    ''' Maintain-aspect checkbox; mirrors chkRealCenter_CheckedChanged, including the final
    ''' exclusivity pass.
    ''' </summary>
    Private Sub chkRealMaintainaspect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealMaintainaspect.CheckedChanged
        If chkRealMaintainaspect.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.btnRealMaintainaspect.Text = CStr(Me.rpRealDefault.blnMaintainaspect)
        End If

        Me.rpRealCustom.blnMaintainaspect = CBool(Me.btnRealMaintainaspect.Text)
        If chkRealMaintainaspect.Checked = True Then
            rpRealUse.blnMaintainaspect = rpRealCustom.blnMaintainaspect
        Else
            rpRealUse.blnMaintainaspect = rpRealDefault.blnMaintainaspect
        End If

        Me.toggleRealCenterMaintainaspect()
    End Sub

    ''' <summary>
    ''' Toggling maintain-aspect on switches centering off, the reverse of btnRealCenter_Click.
    ''' </summary>
    Private Sub btnRealMaintainaspect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRealMaintainaspect.Click
        Me.btnRealMaintainaspect.Text = (Not CBool(Me.btnRealMaintainaspect.Text)).ToString
        Me.rpRealCustom.blnMaintainaspect = CBool(Me.btnRealMaintainaspect.Text)
        If chkRealMaintainaspect.Checked = True Then
            rpRealUse.blnMaintainaspect = rpRealCustom.blnMaintainaspect
        Else
            rpRealUse.blnMaintainaspect = rpRealDefault.blnMaintainaspect
        End If
        ' Example: the caption goes from False to True, so the centering caption becomes "False"
        ' and the custom and use records clear blnCenter.
        If CBool(Me.btnRealMaintainaspect.Text) = True Then
            Me.btnRealCenter.Text = (Not CBool(Me.btnRealMaintainaspect.Text)).ToString
            Me.rpRealCustom.blnCenter = CBool(Me.btnRealCenter.Text)
            Me.rpRealUse.blnCenter = Me.rpRealCustom.blnCenter
        End If


        Me.toggleRealCenterMaintainaspect()
    End Sub

    ''' <summary>
    ''' Enforces that rpRealUse never has both centering and maintain-aspect set, and updates the
    ''' losing button's caption. Centering is tested first, so when both are True centering wins.
    ''' The second test then sees maintain-aspect False and does nothing. Only rpRealUse and
    ''' captions change here; rpRealCustom is left as it was. Setting a caption does not raise
    ''' Click, so this causes no further toggling.
    ''' </summary>
    Private Function toggleRealCenterMaintainaspect() As Boolean
        If Me.rpRealUse.blnCenter = True Then
            Me.rpRealUse.blnMaintainaspect = False
            Me.btnRealMaintainaspect.Text = CStr(Me.rpRealUse.blnMaintainaspect)
        End If
        If Me.rpRealUse.blnMaintainaspect = True Then
            Me.rpRealUse.blnCenter = False
            Me.btnRealCenter.Text = CStr(Me.rpRealUse.blnCenter)
        End If
    End Function
    ''' <summary>
    ''' Word-wrap checkbox, the caption-based Boolean pattern applied to blnWordWrap.
    ''' </summary>
    Private Sub chkRealWordWrap_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealWordWrap.CheckedChanged
        If chkRealWordWrap.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.btnRealWordwrap.Text = CStr(Me.rpRealDefault.blnWordWrap)
        End If

        Me.rpRealCustom.blnWordWrap = CBool(Me.btnRealWordwrap.Text)
        If chkRealWordWrap.Checked = True Then
            rpRealUse.blnWordWrap = rpRealCustom.blnWordWrap
        Else
            rpRealUse.blnWordWrap = rpRealDefault.blnWordWrap
        End If
    End Sub

    ''' <summary>
    ''' Flips the word-wrap caption, then recomputes custom and effective word wrap.
    ''' </summary>
    Private Sub btnRealWordwrap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRealWordwrap.Click
        Me.btnRealWordwrap.Text = (Not CBool(Me.btnRealWordwrap.Text)).ToString
        Me.rpRealCustom.blnWordWrap = CBool(Me.btnRealWordwrap.Text)
        If chkRealWordWrap.Checked = True Then
            rpRealUse.blnWordWrap = rpRealCustom.blnWordWrap
        Else
            rpRealUse.blnWordWrap = rpRealDefault.blnWordWrap
        End If
    End Sub

    ''' <summary>
    ''' Loop checkbox: optionally restores the default loop flag, then selects custom or default.
    ''' </summary>
    Private Sub chkRealLoop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealLoop.CheckedChanged
        If chkRealLoop.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.btnRealLoop.Text = CStr(Me.rpRealDefault.blnLoop)
        End If

        Me.rpRealCustom.blnLoop = CBool(Me.btnRealLoop.Text)
        If chkRealLoop.Checked = True Then
            rpRealUse.blnLoop = rpRealCustom.blnLoop
        Else
            rpRealUse.blnLoop = rpRealDefault.blnLoop
        End If
    End Sub

    ''' <summary>
    ''' Flips the loop caption and propagates it as the other toggle buttons do.
    ''' </summary>
    Private Sub btnRealLoop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRealLoop.Click
        Me.btnRealLoop.Text = (Not CBool(Me.btnRealLoop.Text)).ToString
        Me.rpRealCustom.blnLoop = CBool(Me.btnRealLoop.Text)
        If chkRealLoop.Checked = True Then
            rpRealUse.blnLoop = rpRealCustom.blnLoop
        Else
            rpRealUse.blnLoop = rpRealDefault.blnLoop
        End If
    End Sub

    ''' <summary>
    ''' Loop count checkbox, the numeric-box pattern used for the title and text sizes.
    ''' </summary>
    Private Sub chkRealNumLoop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealNumLoop.CheckedChanged
        If chkRealNumLoop.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.c1nudRealNumLoop.Value = Me.rpRealDefault.intNumloop
        End If

        Me.rpRealCustom.intNumloop = CInt(Me.c1nudRealNumLoop.Value)
        If chkRealNumLoop.Checked = True Then
            rpRealUse.intNumloop = rpRealCustom.intNumloop
        Else
            rpRealUse.intNumloop = rpRealDefault.intNumloop
        End If
    End Sub

    ''' <summary>
    ''' Keeps the loop count a non-negative whole number: 2.6 becomes 3, and -1 becomes 0.
    ''' </summary>
    Private Sub c1nudRealNumLoop_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealNumLoop.LostFocus
        Me.c1nudRealNumLoop.Value = Math.Round(Me.c1nudRealNumLoop.Value)
        If Me.c1nudRealNumLoop.Value < 0 Then
            Me.c1nudRealNumLoop.Value = 0
        End If

        Me.rpRealCustom.intNumloop = CInt(Me.c1nudRealNumLoop.Value)
        If chkRealNumLoop.Checked = True Then
            rpRealUse.intNumloop = rpRealCustom.intNumloop
        Else
            rpRealUse.intNumloop = rpRealDefault.intNumloop
        End If
    End Sub

    ''' <summary>
    ''' Media background colour checkbox; restores the default colour text when allowed, then
    ''' chooses the effective value.
    ''' </summary>
    Private Sub chkRealMediaBackgroundcolor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealMediaBackgroundcolor.CheckedChanged
        If chkRealMediaBackgroundcolor.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            Me.cbxRealMediaBackgroundcolor.Text = Me.rpRealDefault.strMediaBackgroundcolor
        End If

        Me.rpRealCustom.strMediaBackgroundcolor = Me.cbxRealMediaBackgroundcolor.Text

        If chkRealMediaBackgroundcolor.Checked = True Then
            rpRealUse.strMediaBackgroundcolor = rpRealCustom.strMediaBackgroundcolor
        Else
            rpRealUse.strMediaBackgroundcolor = rpRealDefault.strMediaBackgroundcolor
        End If
    End Sub

    ''' <summary>
    ''' Previews this colour as the checkbox background rather than its text colour, then stores it
    ''' as custom.
    ''' </summary>
    Private Sub cbxRealMediaBackgroundcolor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealMediaBackgroundcolor.SelectedIndexChanged
        Me.chkRealMediaBackgroundcolor.BackColor = System.Drawing.ColorTranslator.FromHtml(Me.cbxRealMediaBackgroundcolor.Text)
        Me.rpRealCustom.strMediaBackgroundcolor = Me.cbxRealMediaBackgroundcolor.Text

        If chkRealMediaBackgroundcolor.Checked = True Then
            rpRealUse.strMediaBackgroundcolor = rpRealCustom.strMediaBackgroundcolor
        Else
            rpRealUse.strMediaBackgroundcolor = rpRealDefault.strMediaBackgroundcolor
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen audio file into HtmlPreview so the generated page can refer to it by file
    ''' name alone. The copy runs only when the source exists and no file of that name is there yet;
    ''' the True argument lets File.Copy overwrite.
    ''' </summary>
    Private Sub btnGenerateLocalHtml_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerateLocalHtml.Click
        If System.IO.File.Exists(Me.txtRealAudioSrc.Text) And Not System.IO.File.Exists(Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" _
        & System.IO.Path.GetFileName(Me.txtRealAudioSrc.Text)) Then
            System.IO.File.Copy(txtRealAudioSrc.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" _
                    & System.IO.Path.GetFileName(rpRealUse.strAudioSrc), True)
        End If
        ' Only list index 1 leads to page generation; any other selection, including none (-1),
        ' skips it after the audio copy.
        Select Case lbxChoosePlayer.SelectedIndex
            Case 1
                ' Every exception from the generator is reported as a missing template, whatever
                ' its real cause.
                Try
                    ' Passes False, while btnGenerateWebHtml_Click passes True; otherwise the two
                    ' handlers are the same.
                    Me.fnGenerateRealHtml01(False)
                Catch ex As Exception
                    MessageBox.Show("Make sure you have selected a template.", "Choose a template", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
        End Select
    End Sub


    ''' <summary>
    ''' Does the same preview-folder audio copy as the local button, so the file is in place before
    ''' generation.
    ''' </summary>
    Private Sub btnGenerateWebHtml_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerateWebHtml.Click
        If System.IO.File.Exists(Me.txtRealAudioSrc.Text) And Not System.IO.File.Exists(Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" _
        & System.IO.Path.GetFileName(Me.txtRealAudioSrc.Text)) Then
            System.IO.File.Copy(txtRealAudioSrc.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" _
                    & System.IO.Path.GetFileName(rpRealUse.strAudioSrc), True)
        End If
        ' As with the local button, only index 1 is handled.
        Select Case lbxChoosePlayer.SelectedIndex
            Case 1
                Try
                    ' The True argument is the only difference from btnGenerateLocalHtml_Click.
                    Me.fnGenerateRealHtml01(True)
                Catch ex As Exception
                    MessageBox.Show("Make sure you have selected a template.", "Choose a template", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
        End Select
    End Sub


#End Region




End Class
