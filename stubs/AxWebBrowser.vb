' Stand-in for the Internet Explorer web browser ActiveX control (a renderer, which cannot be had
' here). It shows the text of the document it is sent to in a read-only box.

Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits AxControl

        Private ReadOnly txtDocument As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

        Public Sub New()
            Controls.Add(txtDocument)
        End Sub

        Public Sub Navigate(ByVal URL As String)
            If System.IO.File.Exists(URL) Then
                txtDocument.Text = System.IO.File.ReadAllText(URL)
            Else
                txtDocument.Text = "The page cannot be found: " & URL
            End If
        End Sub
    End Class

End Namespace
