' Base of the ActiveX control stand-ins in this folder: what the designer code sets on each of them.

Public MustInherit Class AxControl
    Inherits Control
    Implements ISupportInitialize

    Public Property OcxState As AxHost.State
    Public Property ContainingControl As ContainerControl

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
