' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6), which is not
' to be had here: only the members that prjRAchar calls.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ' The program's folder, without a trailing separator.
        Public Function GetPath() As String
            Return System.AppDomain.CurrentDomain.BaseDirectory.TrimEnd(System.IO.Path.DirectorySeparatorChar)
        End Function

        Public Function GetItemString(ByVal list As ListBox, ByVal index As Integer) As String
            Return list.GetItemText(list.Items(index))
        End Function

        ' Index = Items.Count appends an item.
        Public Sub SetItemString(ByVal list As ListBox, ByVal index As Integer, ByVal item As String)
            If index = list.Items.Count Then
                list.Items.Add(item)
            Else
                list.Items(index) = item
            End If
        End Sub

        Public Function Format(ByVal expression As Object, ByVal style As String) As String
            Return Strings.Format(expression, style)
        End Function

    End Module

    ' A VB6 control array: the members by their index.
    Public Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly members As New Dictionary(Of Short, T)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Overridable Sub SetIndex(ByVal member As T, ByVal index As Short)
            members(index) = member
        End Sub

        Public Function GetIndex(ByVal member As T) As Short
            For Each pair As KeyValuePair(Of Short, T) In members
                If pair.Value Is member Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return members(index)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

    End Class

    Public Class TextBoxArray
        Inherits ControlArray(Of TextBox)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

    End Class

    ' Raises CheckedChanged with the member as its sender.
    Public Class RadioButtonArray
        Inherits ControlArray(Of RadioButton)

        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Overrides Sub SetIndex(ByVal member As RadioButton, ByVal index As Short)
            MyBase.SetIndex(member, index)
            AddHandler member.CheckedChanged, Sub(sender, e) RaiseEvent CheckedChanged(sender, e)
        End Sub

    End Class

End Namespace
