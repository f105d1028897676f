' Form with one shared default instance: DefInstance builds it on demand and rebuilds it once it
' is disposed, and the constructor stores itself as that instance during that build or when the
' program's entry point is declared in this class. The close button closes the form.
Partial Friend Class Helpbox
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As Helpbox
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As Helpbox
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag makes the constructor store itself in the shared slot.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Helpbox()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Helpbox)
			' Replacing the slot directly bypasses the constructor's check.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	Private helpboxObject As Object = New Object
	
	Private Sub CloseButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CloseButton.Click
		Me.Close()
	End Sub
End Class
