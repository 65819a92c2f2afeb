' Base of the ActiveX control stand-ins in this folder: a plain WinForms control that takes what the
' upgraded designers set on an ActiveX host (the lost OcxState, which is Nothing, ContainingControl,
' BeginInit/EndInit).

Public Class AxStandIn
    Inherits Control
    Implements ISupportInitialize

    Public Property OcxState As AxHost.State

    Public Property ContainingControl As ContainerControl

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

End Class
