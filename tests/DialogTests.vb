Public Class DialogTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub AboutShowsTheTitleAndDisclaimer()
		Dim title As String = "", disclaimer As String = ""
		OnDialog(Of AboutForm2)(Sub(dialog)
			title = dialog.Title.Text
			disclaimer = dialog.lblDisclaimer.Text
			dialog.OKButton.PerformClick()
		End Sub)
		Calc.About.PerformClick()
		Assert.Equal("PAPERTAPE CALCULATOR 1.03.", title)
		Assert.Contains("no warranty", disclaimer)
	End Sub

	<Fact>
	Public Sub HelpFileShowsTheDescriptionOfTheKeys()
		Dim help As String = ""
		OnDialog(Of Instruct)(Sub(dialog)
			help = dialog.RichTextBox1.Text
			dialog.Close()
		End Sub)
		Calc.help.PerformClick()
		Assert.Contains("Save Tape", help)
	End Sub

	<Fact>
	Public Sub AdShowsTheReviews()
		Dim review As String = ""
		OnDialog(Of Helpbox)(Sub(dialog)
			review = dialog.Robbins.Text
			dialog.exit_Renamed.PerformClick()
		End Sub)
		Calc.Advert.PerformClick()
		Assert.Equal("A compelling story. I really enjoyed it very much.", review)
	End Sub
End Class
