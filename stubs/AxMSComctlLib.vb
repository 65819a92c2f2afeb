' Stand-ins for the Common Controls ActiveX library (AxMSComctlLib, MSComctlLib), which can't be had
' here: the toolbar hands on to a WinForms ToolStrip, the progress bar to a WinForms ProgressBar;
' the status bar and the image list are plain controls.

Namespace MSComctlLib

    Public Class Button

        ' 1-based, separators counted.
        Public Property Index As Integer

    End Class

End Namespace

Namespace AxMSComctlLib

    Public Class IToolbarEvents_ButtonClickEvent

        Public button As MSComctlLib.Button

        Public Sub New(ByVal button As MSComctlLib.Button)
            Me.button = button
        End Sub

    End Class

    Public Class AxToolbar
        Inherits ToolStrip
        Implements ISupportInitialize

        Public Event ButtonClick(ByVal sender As Object, ByVal e As IToolbarEvents_ButtonClickEvent)

        Public Property OcxState As AxHost.State

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
        End Sub

        ' Each button's Click (which PerformClick raises too) is the toolbar's ButtonClick.
        Protected Overrides Sub OnItemAdded(ByVal e As ToolStripItemEventArgs)
            MyBase.OnItemAdded(e)
            AddHandler e.Item.Click, Sub(sender, args) RaiseEvent ButtonClick(Me, New IToolbarEvents_ButtonClickEvent(New MSComctlLib.Button With {.Index = Items.IndexOf(CType(sender, ToolStripItem)) + 1}))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

    Public Class AxProgressBar
        Inherits ProgressBar
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Property Min As Integer
            Get
                Return Minimum
            End Get
            Set(ByVal value As Integer)
                Minimum = value
            End Set
        End Property

        Public Property Max As Integer
            Get
                Return Maximum
            End Get
            Set(ByVal value As Integer)
                Maximum = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

    Public Class AxStatusBar
        Inherits AxStandIn
    End Class

    Public Class AxImageList
        Inherits AxStandIn

        Public Sub New()
            Visible = False
        End Sub

    End Class

End Namespace
