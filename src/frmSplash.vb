Option Strict Off
Option Explicit On

Partial Friend Class frmSplash
	Inherits System.Windows.Forms.Form
	
	' The splash screen that frmLogin shows while the program starts.
	
	Public Shared Property DefInstance() As frmSplash
		Get
			' Builds a new splash form when none exists or the last one was disposed, as Close
			' does, so every caller gets the same live instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' Stays True only while the constructor runs.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSplash()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSplash)
			' Setting Nothing makes the next Get build a fresh form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmSplash
	Private Shared m_InitializingDefInstance As Boolean
#End Region 
End Class
