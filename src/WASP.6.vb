Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports System.io.File
Imports WMPLib
Imports C1.Win.C1Input

Partial Public Class WASP
    Inherits System.Windows.Forms.Form
End Class
