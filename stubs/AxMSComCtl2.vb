' Stand-in for the Animation ActiveX control (AxMSComCtl2.AxAnimation), which can't be had here: a
' plain control that plays no clip.
Namespace AxMSComCtl2

    Public Class AxAnimation
        Inherits AxStandIn

        Public Property AutoPlay As Boolean

        Public Sub Open(ByVal file As String)
        End Sub

        Public Sub Play(ByVal repeatCount As Object, ByVal start As Object)
        End Sub

        Public Sub Close()
        End Sub

    End Class

End Namespace
