Imports WMPLib
Imports AxWMPLib
Imports Microsoft.Win32
Imports System.ComponentModel
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class WASP
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
