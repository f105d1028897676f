' Builds its controls on construction and closes itself when OK is clicked.
Partial Friend Class AboutForm2
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		Me.Close()
	End Sub
End Class
