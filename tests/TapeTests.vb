''' <summary>
''' Posts labels to the paper tape, scrolls it, recalls a line by double-click, archives it on
''' clear, and saves and reloads it. Mouse input goes through UserEvent, which calls the control's
''' protected handlers by reflection.
''' </summary>
Public Class TapeTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub PostLabelPutsTheDisplayTextOnTheTape()
		Keys("5+")
		Calc.Display.Text = "Rent"
		Calc.labelcmd.PerformClick()
		Assert.Equal("Rent", Tape(1))
		' Posting a label clears the display.
		Assert.Equal("", Shown)
	End Sub

	<Fact>
	Public Sub ScrollBarShowsEarlierLinesAndADoubleClickRecallsOne()
		For number = 1 To 30
			Keys(number & "+")
		Next
		' papertape holds only a window of the tape, so after thirty entries + 5 is outside it.
		Assert.Contains("+ 30", Tape)
		Assert.DoesNotContain("+ 5", Tape)
		Dim press As New MouseEventArgs(MouseButtons.Left, 1, 8, 8, 0)
		' Six clicks on the scroll bar move the window back until + 5 is in and + 30 is out.
		For click = 1 To 6
			UserEvent(Calc.Scrolltape, "OnMouseDown", press)
			UserEvent(Calc.Scrolltape, "OnMouseUp", press)
		Next
		Assert.Contains("+ 5", Tape)
		Assert.DoesNotContain("+ 30", Tape)
		Calc.papertape.SelectedIndex = Array.IndexOf(Tape, "+ 12")
		UserEvent(Calc.papertape, "OnDoubleClick", EventArgs.Empty)
		Assert.Equal("12", Shown)
	End Sub

	<Fact>
	Public Sub ClearTapeAppendsTheTapeToTheArchive()
		Keys("12+30=")
		' Each clear appends the tape's lines to papertape-archive.txt, so the file holds both
		' runs in order.
		Calc.ClearList.PerformClick()
		Assert.Empty(Tape)
		Keys("1+1=")
		Calc.ClearList.PerformClick()
		Assert.Equal({"   12", "+ 30", "   -----------", "=    42", "  ", "   1", "+ 1", "   -----------", "=    2", "  "}, File.ReadAllLines("papertape-archive.txt"))
	End Sub

	<Fact>
	Public Sub SaveTapeAndReloadLastSavedTapeBringBackTheLines()
		Calc.loadtape.PerformClick()
		Assert.Equal("No tape saved.", Shown)
		Calc.clear.PerformClick()
		Calc.multipleregression.PerformClick()
		Enter(Calc.multipleregression, "1", "2", "9", "2", "1", "8", "3", "3", "15")
		Keys("=1=2=")
		Dim saved As String() = Tape
		Assert.Contains("X1=1, X2=2", saved)
		Calc.Savetape.PerformClick()
		Calc.ClearList.PerformClick()
		Calc.loadtape.PerformClick()
		Assert.Equal(saved, Tape)
		Calc.clear.PerformClick()
		Calc.ClearList.PerformClick()
		Calc.Display.Text = "Rent"
		Calc.labelcmd.PerformClick()
		Calc.Savetape.PerformClick()
		Calc.ClearList.PerformClick()
		Calc.loadtape.PerformClick()
		' Entering after a reload adds to the tape, giving the label and then 5.
		Keys("5+")
		Assert.Equal({"Rent", "   5"}, Tape)
	End Sub
End Class
