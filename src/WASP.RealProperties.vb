' Keeps three parallel sets of Real media page properties in step with the form's controls.
' rpRealDefault holds fallback values, rpRealCustom mirrors what the user has typed or picked, and
' rpRealUse holds the value that will actually be used. Each property pairs a checkbox with an
' input control, and the checkbox decides whether rpRealUse takes the custom or the default value.
' Checkbox handlers can first reset the input to its default when chkRealUpdateToDefaults is
' ticked. Numeric boxes are normalised to non-negative whole numbers when they lose focus, and the
' source checkboxes also copy files into the HtmlPreview folder under the startup path.
Imports System.IO

Partial Public Class WASP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Normalisation runs when the user leaves the box rather than on each change, so a value such
    ''' as 12.7 stays in the control until focus moves. The same round, clamp, store and resolve
    ''' sequence is repeated below for every numeric property.
    ''' </summary>
    Private Sub c1nudRealHeight_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealHeight.LostFocus
        ' Math.Round sends midpoints to the nearest even number: 12.5 becomes 12, 13.5 becomes 14
        ' and 12.7 becomes 13, so CInt below receives a whole value.
        Me.c1nudRealHeight.Value = Math.Round(Me.c1nudRealHeight.Value)

        ' Rounding happens first, so -0.4 already becomes 0 and passes this check, while -3.2
        ' rounds to -3 and is then clamped to 0.
        If Me.c1nudRealHeight.Value < 0 Then
            Me.c1nudRealHeight.Value = 0
        End If

        ' The custom value is recorded even when the checkbox is clear, so ticking it later brings
        ' back what the user entered.
        rpRealCustom.intHeight = CInt(Me.c1nudRealHeight.Value)

        ' rpRealUse is recomputed from scratch each time: a tick means the custom value wins, and
        ' a clear box means the default wins. Every handler here ends with this same choice for
        ' its own property.
        If chkRealHeight.Checked = True Then
            rpRealUse.intHeight = rpRealCustom.intHeight
        Else
            rpRealUse.intHeight = rpRealDefault.intHeight
        End If

    End Sub


    ''' <summary>
    ''' Clearing the checkbox with chkRealUpdateToDefaults ticked first puts the default back into
    ''' the text box, so the visible text matches rpRealUse. With that option cleared, the user's
    ''' text stays and is still kept as the custom value.
    ''' </summary>
    Private Sub chkRealSrc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealSrc.CheckedChanged
        If chkRealSrc.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            ' Assigning Text raises txtRealSrc_TextChanged when the text differs, which updates
            ' Custom and Use once. The lines below repeat that work so the result is right even
            ' when the text was already equal and no event fired.
            txtRealSrc.Text = rpRealDefault.strSrc
        End If

        rpRealCustom.strSrc = txtRealSrc.Text

        If chkRealSrc.Checked = True Then
            rpRealUse.strSrc = rpRealCustom.strSrc
        Else
            rpRealUse.strSrc = rpRealDefault.strSrc
        End If
    End Sub


    ''' <summary>
    ''' Keeps the custom source current on every edit. While the checkbox is clear, typing changes
    ''' only rpRealCustom, and rpRealUse stays on the default.
    ''' </summary>
    Private Sub txtRealSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealSrc.TextChanged
        rpRealCustom.strSrc = txtRealSrc.Text

        If chkRealSrc.Checked = True Then
            rpRealUse.strSrc = rpRealCustom.strSrc
        Else
            rpRealUse.strSrc = rpRealDefault.strSrc
        End If
    End Sub

    ''' <summary>
    ''' Applies the same reset-then-resolve sequence as the source checkbox to the background colour
    ''' combo box text.
    ''' </summary>
    Private Sub chkRealBackgroundcolor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealBackgroundcolor.CheckedChanged
        If chkRealBackgroundcolor.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            cbxRealBackgroundcolor.Text = rpRealDefault.strBackgroundcolor
        End If

        rpRealCustom.strBackgroundcolor = cbxRealBackgroundcolor.Text

        If chkRealBackgroundcolor.Checked = True Then
            rpRealUse.strBackgroundcolor = rpRealCustom.strBackgroundcolor
        Else
            rpRealUse.strBackgroundcolor = rpRealDefault.strBackgroundcolor
        End If

    End Sub

    ''' <summary>
    ''' Runs when the selection in the list changes. It tints the checkbox as a preview of the
    ''' chosen colour, then resolves the colour like the other handlers do.
    ''' </summary>
    Private Sub cbxRealBackgroundcolor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRealBackgroundcolor.SelectedIndexChanged
        ' ColorTranslator.FromHtml expects an HTML colour string, such as "#336699" or a known
        ' colour name like "Navy". The combo box text needs that form for the tint to work.
        chkRealBackgroundcolor.BackColor = ColorTranslator.FromHtml(cbxRealBackgroundcolor.Text)

        rpRealCustom.strBackgroundcolor = cbxRealBackgroundcolor.Text

        If chkRealBackgroundcolor.Checked = True Then
            rpRealUse.strBackgroundcolor = rpRealCustom.strBackgroundcolor
        Else
            rpRealUse.strBackgroundcolor = rpRealDefault.strBackgroundcolor
        End If

    End Sub


    ''' <summary>
    ''' This is the numeric counterpart of the reset-then-resolve handler. The default integer is
    ''' written straight into the control's Value before it is read back through CInt.
    ''' </summary>
    Private Sub chkRealWidthAudioRegion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealWidthAudioRegion.CheckedChanged
        If chkRealWidthAudioRegion.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealWidthAudioRegion.Value = rpRealDefault.intWidthAudioRegion
        End If

        ' CInt also rounds midpoints to even, so a Value not yet normalised by LostFocus, such as
        ' 7.5, is stored as 8.
        rpRealCustom.intWidthAudioRegion = CInt(c1nudRealWidthAudioRegion.Value)

        If chkRealWidthAudioRegion.Checked = True Then
            rpRealUse.intWidthAudioRegion = rpRealCustom.intWidthAudioRegion
        Else
            rpRealUse.intWidthAudioRegion = rpRealDefault.intWidthAudioRegion
        End If


    End Sub


    ''' <summary>
    ''' Performs the same round, clamp, store and resolve steps as the height box, for the audio
    ''' region width.
    ''' </summary>
    Private Sub c1nudRealWidthAudioRegion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealWidthAudioRegion.LostFocus
        Me.c1nudRealWidthAudioRegion.Value = Math.Round(Me.c1nudRealWidthAudioRegion.Value)

        If Me.c1nudRealWidthAudioRegion.Value < 0 Then
            Me.c1nudRealWidthAudioRegion.Value = 0
        End If

        rpRealCustom.intWidthAudioRegion = CInt(Me.c1nudRealWidthAudioRegion.Value)

        If chkRealWidthAudioRegion.Checked = True Then
            rpRealUse.intWidthAudioRegion = rpRealCustom.intWidthAudioRegion
        Else
            rpRealUse.intWidthAudioRegion = rpRealDefault.intWidthAudioRegion
        End If

    End Sub

    ''' <summary>
    ''' Follows the same pattern for the audio region height: an optional reset to the default,
    ''' storing the custom value, then choosing custom or default for rpRealUse.
    ''' </summary>
    Private Sub chkRealHeightAudioRegion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealHeightAudioRegion.CheckedChanged
        If chkRealHeightAudioRegion.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealHeightAudioRegion.Value = rpRealDefault.intHeightAudioRegion
        End If

        rpRealCustom.intHeightAudioRegion = CInt(c1nudRealHeightAudioRegion.Value)

        If chkRealHeightAudioRegion.Checked = True Then
            rpRealUse.intHeightAudioRegion = rpRealCustom.intHeightAudioRegion
        Else
            rpRealUse.intHeightAudioRegion = rpRealDefault.intHeightAudioRegion
        End If

    End Sub

    ''' <summary>
    ''' Normalises the audio region height. A value of 99.5 becomes 100 and -1 becomes 0 before it
    ''' is stored.
    ''' </summary>
    Private Sub c1nudRealHeightAudioRegion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealHeightAudioRegion.LostFocus
        Me.c1nudRealHeightAudioRegion.Value = Math.Round(Me.c1nudRealHeightAudioRegion.Value)

        If Me.c1nudRealHeightAudioRegion.Value < 0 Then
            Me.c1nudRealHeightAudioRegion.Value = 0
        End If

        rpRealCustom.intHeightAudioRegion = CInt(Me.c1nudRealHeightAudioRegion.Value)

        If chkRealHeightAudioRegion.Checked = True Then
            rpRealUse.intHeightAudioRegion = rpRealCustom.intHeightAudioRegion
        Else
            rpRealUse.intHeightAudioRegion = rpRealDefault.intHeightAudioRegion
        End If
    End Sub

    ''' <summary>
    ''' The top caption margin follows the same checkbox rule. A margin of 0 is accepted, because
    ''' negatives are clamped to 0 rather than rejected.
    ''' </summary>
    Private Sub chkRealTopCaptionMargin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTopCaptionMargin.CheckedChanged
        If chkRealTopCaptionMargin.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealTopCaptionMargin.Value = rpRealDefault.intTopCaptionMargin
        End If

        rpRealCustom.intTopCaptionMargin = CInt(c1nudRealTopCaptionMargin.Value)

        If chkRealTopCaptionMargin.Checked = True Then
            rpRealUse.intTopCaptionMargin = rpRealCustom.intTopCaptionMargin
        Else
            rpRealUse.intTopCaptionMargin = rpRealDefault.intTopCaptionMargin
        End If

    End Sub

    ''' <summary>
    ''' Normalises the top caption margin in the same order as the other LostFocus handlers, so the
    ''' custom margin is a whole number no lower than 0 once the box is left.
    ''' </summary>
    Private Sub c1nudRealTopCaptionMargin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealTopCaptionMargin.LostFocus
        Me.c1nudRealTopCaptionMargin.Value = Math.Round(Me.c1nudRealTopCaptionMargin.Value)

        If Me.c1nudRealTopCaptionMargin.Value < 0 Then
            Me.c1nudRealTopCaptionMargin.Value = 0
        End If

        rpRealCustom.intTopCaptionMargin = CInt(Me.c1nudRealTopCaptionMargin.Value)

        If chkRealTopCaptionMargin.Checked = True Then
            rpRealUse.intTopCaptionMargin = rpRealCustom.intTopCaptionMargin
        Else
            rpRealUse.intTopCaptionMargin = rpRealDefault.intTopCaptionMargin
        End If

    End Sub

    ''' <summary>
    ''' Left caption margin: reset when allowed, store the custom value, then resolve.
    ''' </summary>
    Private Sub chkRealLeftCaptionMargin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealLeftCaptionMargin.CheckedChanged
        If chkRealLeftCaptionMargin.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealLeftCaptionMargin.Value = rpRealDefault.intLeftCaptionMargin
        End If

        rpRealCustom.intLeftCaptionMargin = CInt(c1nudRealLeftCaptionMargin.Value)

        If chkRealLeftCaptionMargin.Checked = True Then
            rpRealUse.intLeftCaptionMargin = rpRealCustom.intLeftCaptionMargin
        Else
            rpRealUse.intLeftCaptionMargin = rpRealDefault.intLeftCaptionMargin
        End If

    End Sub

    ''' <summary>
    ''' Normalises the left caption margin with the same rounding and clamping as above.
    ''' </summary>
    Private Sub c1nudRealLeftCaptionMargin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealLeftCaptionMargin.LostFocus
        Me.c1nudRealLeftCaptionMargin.Value = Math.Round(Me.c1nudRealLeftCaptionMargin.Value)

        If Me.c1nudRealLeftCaptionMargin.Value < 0 Then
            Me.c1nudRealLeftCaptionMargin.Value = 0
        End If

        rpRealCustom.intLeftCaptionMargin = CInt(Me.c1nudRealLeftCaptionMargin.Value)

        If chkRealLeftCaptionMargin.Checked = True Then
            rpRealUse.intLeftCaptionMargin = rpRealCustom.intLeftCaptionMargin
        Else
            rpRealUse.intLeftCaptionMargin = rpRealDefault.intLeftCaptionMargin
        End If
    End Sub

    ''' <summary>
    ''' Top audio margin, handled with the reset-then-resolve rule.
    ''' </summary>
    Private Sub chkRealTopAudioMargin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTopAudioMargin.CheckedChanged
        If chkRealTopAudioMargin.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealTopAudioMargin.Value = rpRealDefault.intTopAudioMargin
        End If

        rpRealCustom.intTopAudioMargin = CInt(c1nudRealTopAudioMargin.Value)

        If chkRealTopAudioMargin.Checked = True Then
            rpRealUse.intTopAudioMargin = rpRealCustom.intTopAudioMargin
        Else
            rpRealUse.intTopAudioMargin = rpRealDefault.intTopAudioMargin
        End If
    End Sub

    ''' <summary>
    ''' Normalises the top audio margin; 4.5 becomes 4 and 5.5 becomes 6.
    ''' </summary>
    Private Sub c1nudRealTopAudioMargin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealTopAudioMargin.LostFocus
        Me.c1nudRealTopAudioMargin.Value = Math.Round(Me.c1nudRealTopAudioMargin.Value)

        If Me.c1nudRealTopAudioMargin.Value < 0 Then
            Me.c1nudRealTopAudioMargin.Value = 0
        End If

        rpRealCustom.intTopAudioMargin = CInt(Me.c1nudRealTopAudioMargin.Value)

        If chkRealTopAudioMargin.Checked = True Then
            rpRealUse.intTopAudioMargin = rpRealCustom.intTopAudioMargin
        Else
            rpRealUse.intTopAudioMargin = rpRealDefault.intTopAudioMargin
        End If
    End Sub

    ''' <summary>
    ''' Left audio margin, handled with the reset-then-resolve rule.
    ''' </summary>
    Private Sub chkRealLeftAudioMargin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealLeftAudioMargin.CheckedChanged
        If chkRealLeftAudioMargin.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealLeftAudioMargin.Value = rpRealDefault.intLeftAudioMargin
        End If

        rpRealCustom.intLeftAudioMargin = CInt(c1nudRealLeftAudioMargin.Value)

        If chkRealLeftAudioMargin.Checked = True Then
            rpRealUse.intLeftAudioMargin = rpRealCustom.intLeftAudioMargin
        Else
            rpRealUse.intLeftAudioMargin = rpRealDefault.intLeftAudioMargin
        End If

    End Sub

    ''' <summary>
    ''' Normalises the left audio margin with the same round-then-clamp order.
    ''' </summary>
    Private Sub c1nudRealLeftAudioMargin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealLeftAudioMargin.LostFocus
        Me.c1nudRealLeftAudioMargin.Value = Math.Round(Me.c1nudRealLeftAudioMargin.Value)

        If Me.c1nudRealLeftAudioMargin.Value < 0 Then
            Me.c1nudRealLeftAudioMargin.Value = 0
        End If

        rpRealCustom.intLeftAudioMargin = CInt(Me.c1nudRealLeftAudioMargin.Value)

        If chkRealLeftAudioMargin.Checked = True Then
            rpRealUse.intLeftAudioMargin = rpRealCustom.intLeftAudioMargin
        Else
            rpRealUse.intLeftAudioMargin = rpRealDefault.intLeftAudioMargin
        End If
    End Sub


    ''' <summary>
    ''' Caption region height, handled with the reset-then-resolve rule.
    ''' </summary>
    Private Sub chkRealHeightCaptionRegion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealHeightCaptionRegion.CheckedChanged
        If chkRealHeightCaptionRegion.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealHeightCaptionRegion.Value = rpRealDefault.intHeightCaptionRegion
        End If

        rpRealCustom.intHeightCaptionRegion = CInt(c1nudRealHeightCaptionRegion.Value)

        If chkRealHeightCaptionRegion.Checked = True Then
            rpRealUse.intHeightCaptionRegion = rpRealCustom.intHeightCaptionRegion
        Else
            rpRealUse.intHeightCaptionRegion = rpRealDefault.intHeightCaptionRegion
        End If

    End Sub

    ''' <summary>
    ''' Normalises the caption region height before storing it as the custom value.
    ''' </summary>
    Private Sub c1nudRealHeightCaptionRegion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealHeightCaptionRegion.LostFocus
        Me.c1nudRealHeightCaptionRegion.Value = Math.Round(Me.c1nudRealHeightCaptionRegion.Value)

        If Me.c1nudRealHeightCaptionRegion.Value < 0 Then
            Me.c1nudRealHeightCaptionRegion.Value = 0
        End If

        rpRealCustom.intHeightCaptionRegion = CInt(Me.c1nudRealHeightCaptionRegion.Value)

        If chkRealHeightCaptionRegion.Checked = True Then
            rpRealUse.intHeightCaptionRegion = rpRealCustom.intHeightCaptionRegion
        Else
            rpRealUse.intHeightCaptionRegion = rpRealDefault.intHeightCaptionRegion
        End If

    End Sub


    ''' <summary>
    ''' Caption region width, handled with the reset-then-resolve rule.
    ''' </summary>
    Private Sub chkRealWidthCaptionRegion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealWidthCaptionRegion.CheckedChanged
        If chkRealWidthCaptionRegion.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            c1nudRealWidthCaptionRegion.Value = rpRealDefault.intWidthCaptionRegion
        End If

        rpRealCustom.intWidthCaptionRegion = CInt(c1nudRealWidthCaptionRegion.Value)

        If chkRealWidthCaptionRegion.Checked = True Then
            rpRealUse.intWidthCaptionRegion = rpRealCustom.intWidthCaptionRegion
        Else
            rpRealUse.intWidthCaptionRegion = rpRealDefault.intWidthCaptionRegion
        End If

    End Sub

    ''' <summary>
    ''' Normalises the caption region width; negatives end at 0.
    ''' </summary>
    Private Sub c1nudRealWidthCaptionRegion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1nudRealWidthCaptionRegion.LostFocus
        Me.c1nudRealWidthCaptionRegion.Value = Math.Round(Me.c1nudRealWidthCaptionRegion.Value)

        If Me.c1nudRealWidthCaptionRegion.Value < 0 Then
            Me.c1nudRealWidthCaptionRegion.Value = 0
        End If

        rpRealCustom.intWidthCaptionRegion = CInt(Me.c1nudRealWidthCaptionRegion.Value)

        If chkRealWidthCaptionRegion.Checked = True Then
            rpRealUse.intWidthCaptionRegion = rpRealCustom.intWidthCaptionRegion
        Else
            rpRealUse.intWidthCaptionRegion = rpRealDefault.intWidthCaptionRegion
        End If
    End Sub


    ''' <summary>
    ''' Besides the usual reset, this handler manages the RealText file used by the preview page.
    ''' The file work happens only when the checkbox is cleared while update-to-defaults is ticked.
    ''' </summary>
    Private Sub chkRealRealTextSrc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealRealTextSrc.CheckedChanged
        If chkRealRealTextSrc.Checked = False And chkRealUpdateToDefaults.Checked = True Then

            ' The staged file lives in AudioWASPtmp beside the executable. Its presence decides
            ' between offering to copy it into the preview folder and setting a fixed file name.
            If File.Exists(Application.StartupPath & "\AudioWASPtmp\RealText.rt") = True Then

                'file exists
                If MessageBox.Show("The preview directory already contains a file with the same name. Shall I overwrite it?", "Overwrite RealText Preview file", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    ' The target name comes from rpRealUse.strRealTextSrc, which still holds the
                    ' value chosen before this toggle, because rpRealUse is reassigned only at the
                    ' end of the handler. Passing True lets File.Copy replace an existing preview
                    ' file.
                    File.Copy(Application.StartupPath & "\AudioWASPtmp\RealText.rt", Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & Path.GetFileName(rpRealUse.strRealTextSrc), True)

                End If
            Else
                'file doesn't exist

                txtRealRealTextSrc.Text = Path.GetFileName(Application.StartupPath & "\AudioWASPHtml\HtmlPreview\AudioWASPAudioFile.rt")
            End If


            ' Whichever branch ran, the text box ends on the default RealText source, and its
            ' TextChanged handler brings Custom and Use in line with it.
            txtRealRealTextSrc.Text = rpRealDefault.strRealTextSrc
        End If

        ' This is read after the reset, so the custom value equals the default whenever the reset
        ' block ran.
        rpRealCustom.strRealTextSrc = txtRealRealTextSrc.Text

        If chkRealRealTextSrc.Checked = True Then
            rpRealUse.strRealTextSrc = rpRealCustom.strRealTextSrc
        Else
            rpRealUse.strRealTextSrc = rpRealDefault.strRealTextSrc
        End If
    End Sub

    ''' <summary>
    ''' Tracks edits to the RealText source; rpRealUse changes only while the checkbox is ticked.
    ''' </summary>
    Private Sub txtRealRealTextSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealRealTextSrc.TextChanged
        rpRealCustom.strRealTextSrc = txtRealRealTextSrc.Text

        If chkRealRealTextSrc.Checked = True Then
            rpRealUse.strRealTextSrc = rpRealCustom.strRealTextSrc
        Else
            rpRealUse.strRealTextSrc = rpRealDefault.strRealTextSrc
        End If
    End Sub


    ''' <summary>
    ''' Clearing this checkbox with update-to-defaults ticked points the audio source at the file
    ''' named in txtAudioFile and puts a copy of it in the HtmlPreview folder. If that file is
    ''' missing, it falls back to the default source.
    ''' </summary>
    Private Sub chkRealAudioSrc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealAudioSrc.CheckedChanged
        If chkRealAudioSrc.Checked = False And chkRealUpdateToDefaults.Checked = True Then

            ' Only the file name is kept in the source text, so the source names the copy in
            ' HtmlPreview rather than the original location.
            If File.Exists(txtAudioFile.Text) = True Then

                'file exists
                txtRealAudioSrc.Text = Path.GetFileName(txtAudioFile.Text)

                ' File.Copy without the overwrite flag throws when the target exists, so this
                ' check sends the existing-file case to the prompt below.
                If File.Exists(Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & Path.GetFileName(txtAudioFile.Text)) = False Then

                    File.Copy(txtAudioFile.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & Path.GetFileName(txtAudioFile.Text))

                Else

                    ' Any exception from the prompt or the overwriting copy is caught and dropped.
                    ' The handler then goes on to update the properties, and the older copy stays
                    ' in place.
                    Try
                        If MessageBox.Show("Do you want to overwrite the media file in the preview directory?", "Overwrite file?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                            File.Copy(txtAudioFile.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & Path.GetFileName(txtAudioFile.Text), True)
                        End If
                    Catch ex As Exception
                    End Try

                End If
            Else
                ' When the audio file does not exist, nothing is copied and the default audio
                ' source is shown instead.
                txtRealAudioSrc.Text = rpRealDefault.strAudioSrc
            End If
        End If

        ' Custom takes the text as it stands after the block above: the chosen file name, the
        ' default, or the user's unchanged entry.
        rpRealCustom.strAudioSrc = txtRealAudioSrc.Text

        If chkRealAudioSrc.Checked = True Then
            rpRealUse.strAudioSrc = rpRealCustom.strAudioSrc
        Else
            rpRealUse.strAudioSrc = rpRealDefault.strAudioSrc
        End If
    End Sub


    ''' <summary>
    ''' Uses the same per-edit tracking as the other text boxes, for the audio source.
    ''' </summary>
    Private Sub txtRealAudioSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRealAudioSrc.TextChanged
        rpRealCustom.strAudioSrc = txtRealAudioSrc.Text

        If chkRealAudioSrc.Checked = True Then
            rpRealUse.strAudioSrc = rpRealCustom.strAudioSrc
        Else
            rpRealUse.strAudioSrc = rpRealDefault.strAudioSrc
        End If
    End Sub

    ''' <summary>
    ''' Title colour follows the reset-then-resolve rule of the background colour checkbox. The
    ''' combo box text is copied into Custom after any reset.
    ''' </summary>
    Private Sub chkRealTitleColor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRealTitleColor.CheckedChanged
        If chkRealTitleColor.Checked = False And chkRealUpdateToDefaults.Checked = True Then
            cbxRealTitleColor.Text = rpRealDefault.strTitleColor
        End If

        rpRealCustom.strTitleColor = cbxRealTitleColor.Text

        If chkRealTitleColor.Checked = True Then
            rpRealUse.strTitleColor = rpRealCustom.strTitleColor
        Else
            rpRealUse.strTitleColor = rpRealDefault.strTitleColor
        End If
    End Sub


End Class
