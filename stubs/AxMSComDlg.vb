' Stand-in for the CommonDialog ActiveX control (AxMSComDlg.AxCommonDialog), which can't be had
' here: its Open and Save dialogs hand on to WinForms' OpenFileDialog and SaveFileDialog.

Namespace AxMSComDlg

    Public Class AxCommonDialog
        Inherits AxStandIn

        Public Property DialogTitle As String

        Public Property Filter As String

        ' The full path, in the Windows form that the program splits at "\" (MONO_IOMAP maps it
        ' back for file calls).
        Public Property FileName As String = ""

        ' When True, a cancelled dialog raises error 32755, as the control did.
        Public Property CancelError As Boolean

        Public Sub New()
            Visible = False
        End Sub

        ' The file's name alone.
        Public ReadOnly Property FileTitle As String
            Get
                Return Mid(FileName, InStrRev(FileName, "\") + 1)
            End Get
        End Property

        Public Sub ShowOpen()
            Run(New OpenFileDialog())
        End Sub

        Public Sub ShowSave()
            Run(New SaveFileDialog())
        End Sub

        Private Sub Run(ByVal dialog As FileDialog)
            Using dialog
                dialog.Title = DialogTitle
                dialog.Filter = Filter
                If dialog.ShowDialog() = DialogResult.OK Then
                    FileName = dialog.FileName.Replace(System.IO.Path.DirectorySeparatorChar, "\"c)
                ElseIf CancelError Then
                    Err.Raise(32755, , "Cancel was selected.")
                End If
            End Using
        End Sub

    End Class

End Namespace
