''' <summary>
''' Follows the licence through three launches. Closing the agreement without accepting leaves the
''' keys dead and writes no Acceptance.txt. Accepting through Start enables the keys and writes the
''' acceptance line, and the next launch finds that file and shows no agreement.
''' </summary>
Public Class LicenceTests
	Inherits CalculatorTest

	<Fact>
	Public Sub AgreementIsAskedUntilAcceptedThroughTheDialogAndThenRemembered()
		Dim agreement As String = ""
		Using OnDialog(Of EULA)(Sub(dialog)
			agreement = dialog.RichTextBox1.Text
			dialog.OKButton.PerformClick()
		End Sub)
			Calc = New Calculator()
			Calc.Show()
		End Using
		Assert.Contains("no warranty", agreement)
		Keys("7")
		Assert.Equal("", Shown)
		Assert.False(File.Exists("Acceptance.txt"))
		Calc.Dispose()

		Start()
		Keys("7")
		Assert.Equal("7", Shown)
		Assert.Equal("I accept the conditions.", File.ReadAllText("Acceptance.txt").Trim())
		Calc.Dispose()

		Dim askedAgain As Boolean
		Using OnDialog(Of EULA)(Sub(dialog)
			askedAgain = True
			dialog.Close()
		End Sub)
			Calc = New Calculator()
			Calc.Show()
		End Using
		Assert.False(askedAgain)
		Keys("7")
		Assert.Equal("7", Shown)
	End Sub
End Class
