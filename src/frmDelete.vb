' Shows a "Deleting..." form that plays an animation and names the message being deleted, taking
' its number from the current index on frmRAMain's shared default instance.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmDelete
	Inherits System.Windows.Forms.Form
	
	' Manage the deletion of a message.
	
	Public Shared Property DefInstance() As frmDelete
		Get
			' A new form is built when none exists or the last one was closed and disposed, so
			' callers never get a disposed form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDelete()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDelete)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmDelete
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
	
	Private Sub frmDelete_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With Me
            .anmDelete.Open(VB6.GetPath & "\Graphics\FILEDEL.avi")
            .Text = "Deleting..."
            ' The index is zero-based, so index 0 shows as "Message No.1".
            .lblMsg.Text = "Message No." & CStr(frmRAMain.DefInstance.Index + 1)
            .anmDelete.Play(1, 10)
        End With
	End Sub
End Class
