Partial Friend Class EULA
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		Me.Close()
	End Sub
	
	' Acceptance is remembered in the file and with the exact line that Calculator_Load reads.
	Private Sub EULA_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Dim fileNumber As Integer
		If EULAaccept.Checked Then
			fileNumber = FreeFile()
			FileOpen(fileNumber, "Acceptance.txt", OpenMode.Output)
			PrintLine(fileNumber, "I accept the conditions.")
			FileClose(fileNumber)
		End If
	End Sub
End Class
