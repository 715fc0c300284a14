' Stand-in for the VBOLock trial-lock ActiveX control, which cannot be had here. The trial lock
' stays in force: this copy is an unregistered trial. The stand-in raises none of its events on its
' own, and never OnVerified; it holds no key and offers no way to register.

Namespace AxVBOLock

    Public Class AxLockIt
        Inherits AxControl

        ''' <summary>
        ''' What GetTrialStatus answers: an unregistered trial.
        ''' </summary>
        Public Const TrialStatusUnregistered As Integer = 0

        Public Event OnBackDate As EventHandler
        Public Event OnExpired As EventHandler
        Public Event OnIllegal As EventHandler
        Public Event OnMissing As EventHandler
        Public Event OnVerified As EventHandler

        Public Property Hidden As Boolean

        Public Sub AntiDump()
        End Sub

        Public Sub EnhSoftIce()
        End Sub

        Public Sub AntiCode(ByVal blnOn As Boolean)
        End Sub

        Public Shadows Sub Events(ByVal blnOn As Boolean)
        End Sub

        Public Sub SetPath(ByVal strPath As String)
        End Sub

        Public Sub SetOrderButton(ByVal intKind As Integer)
        End Sub

        Public Function GetTrialStatus() As Integer
            Return TrialStatusUnregistered
        End Function
    End Class

End Namespace
