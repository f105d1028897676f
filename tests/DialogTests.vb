''' <summary>
''' Opens the About, Help and advert dialogs from their calculator buttons. OnDialog's timer catches
''' each modal dialog once it is visible, copies text out of it and closes it, which lets
''' PerformClick return. The assertions then run after the Using block, on the copied strings.
''' </summary>
Public Class DialogTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub AboutShowsTheTitleAndDisclaimer()
		Dim title As String = "", disclaimer As String = ""
		Using OnDialog(Of AboutForm2)(Sub(dialog)
			title = dialog.Title.Text
			disclaimer = dialog.lblDisclaimer.Text
			dialog.OKButton.PerformClick()
		End Sub)
			Calc.About.PerformClick()
		End Using
		Assert.Equal("PAPERTAPE CALCULATOR 1.03.", title)
		Assert.Contains("no warranty", disclaimer)
	End Sub

	<Fact>
	Public Sub HelpFileShowsTheDescriptionOfTheKeys()
		Dim help As String = ""
		Using OnDialog(Of Instruct)(Sub(dialog)
			help = dialog.RichTextBox1.Text
			dialog.Close()
		End Sub)
			Calc.help.PerformClick()
		End Using
		Assert.Contains("Save Tape", help)
	End Sub

	<Fact>
	Public Sub AdShowsTheReviews()
		Dim review As String = ""
		Using OnDialog(Of Helpbox)(Sub(dialog)
			review = dialog.Robbins.Text
			dialog.CloseButton.PerformClick()
		End Sub)
			Calc.Advert.PerformClick()
		End Using
		Assert.Equal("A compelling story. I really enjoyed it very much.", review)
	End Sub
End Class
