''' <summary>
''' Presses the calculator's number, arithmetic, currency, percent, power, root and constant keys
''' through Keys and PerformClick. It checks the display through Shown and the paper tape through
''' Tape. The constructor calls Start before each fact, so every test begins with the licence
''' accepted and a new calculator.
''' </summary>
Public Class ArithmeticTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub NumberEntryKeysBuildTheNumberOnTheDisplay()
		Keys("1.5")
		Calc.plusminus.PerformClick()
		Assert.Equal("-1.5", Shown)
		' Backspace drops the last 5, leaving -1., so typing 25 gives -1.25 and the sign is kept.
		Calc.backspace.PerformClick()
		Keys("25")
		Assert.Equal("-1.25", Shown)
		Calc.clear.PerformClick()
		Assert.Equal("", Shown)
		Keys("2")
		Calc.exponent.PerformClick()
		Keys("3")
		' negexp makes the exponent negative, so 2, E, 3 reads as 2E-3.
		Calc.negexp.PerformClick()
		Assert.Equal("2E-3", Shown)
		' Adding 1 to 2E-3 gives 1.002, so the exponent form is used as a number.
		Keys("+1=")
		Assert.Equal("1.002", Shown)
		Keys("2")
		' Pressing +/- before E negates the mantissa and not the exponent, which gives -2E-3.
		Calc.plusminus.PerformClick()
		Calc.exponent.PerformClick()
		Keys("3")
		Calc.negexp.PerformClick()
		Assert.Equal("-2E-3", Shown)
	End Sub

	<Fact>
	Public Sub RunningArithmeticPutsTheTotalOnTheTape()
		Keys("12+30=")
		Assert.Equal("42", Shown)
		Assert.Equal({"   12", "+ 30", "   -----------", "=    42", "  "}, Tape)
		Calc.plusminus.PerformClick()
		Assert.Equal("-42", Shown)
		' The expected 21 means evaluation is left to right: (50-8)*2 = 84, then 84/4 = 21, where
		' operator precedence would give 46.
		Keys("50-8*2/4=")
		Assert.Equal("21", Shown)
	End Sub

	<Fact>
	Public Sub DecimalPlacesRoundTheTotalOnTheTape()
		Calc.Decimalplaces.Text = "2"
		Keys("10/3=")
		' Tape(3) is the total line, and 10/3 rounded to two places is 3.33.
		Assert.Equal("=    3.33", Tape(3))
	End Sub

	<Fact>
	Public Sub CurrencyModeAddsDecimalsExactly()
		Calc.chkcurrency.PerformClick()
		Assert.Equal("Currency", Calc.chkcurrency.Text)
		Assert.Equal("2", Calc.Decimalplaces.Text)
		' In binary floating point 0.1+0.2-0.3 leaves about 5.55E-17, so the 0 here needs exact
		' decimal arithmetic, and with currency off the remainder shows again.
		Keys("0.1+0.2-0.3=")
		Assert.Equal("0", Shown)
		Keys("2*(3+4)=")
		Assert.Equal("14", Shown)
		Keys("200+10%")
		Assert.Equal("220", Shown)
		Calc.chkcurrency.PerformClick()
		Keys("0.1+0.2-0.3=")
		Assert.NotEqual("0", Shown)
	End Sub

	<Fact>
	Public Sub DivisionByZeroGivesErrorUntilCleared()
		Keys("5/0=")
		Assert.Equal("Error", Shown)
		' After an error, keys are ignored until clear is pressed.
		Keys("7")
		Assert.Equal("Error", Shown)
		Calc.clear.PerformClick()
		Keys("7")
		Assert.Equal("7", Shown)
	End Sub

	<Fact>
	Public Sub TextOnTheDisplayIsToBeReEntered()
		Calc.Display.Text = "abc"
		Keys("+")
		Assert.Equal("Re-enter.", Shown)
	End Sub

	<Fact>
	Public Sub PercentAloneAndAfterAnOperator()
		Keys("200+10%")
		Assert.Equal("220", Shown)
		' After *, the percent key takes the percentage itself, so 50*10% = 5.
		Keys("50*10%")
		Assert.Equal("5", Shown)
		Keys("15%")
		Assert.Equal("   15 %", Tape.Last())
	End Sub

	<Fact>
	Public Sub PowerRaisesXToY()
		Keys("2")
		Calc.ythpower.PerformClick()
		Keys("10=")
		Assert.Equal("1024", Shown)
	End Sub

	<Fact>
	Public Sub BracketsAreWorkedOutFirst()
		Keys("2+(3*4)=")
		Assert.Equal("14", Shown)
	End Sub

	<Fact>
	Public Sub RootReciprocalAndSquareWithTheirErrors()
		Keys("9")
		Calc.squareroot.PerformClick()
		Assert.Equal("3", Shown)
		Calc.inverse.PerformClick()
		' The reciprocal of 3 is read from the tape, after "=", to six decimals.
		Assert.Equal("0.333333", Tape.Last().Split("="c)(1).Trim(" "c, ")"c))
		Calc.clear.PerformClick()
		Keys("5")
		Calc.X2function.PerformClick()
		Assert.Equal("25", Shown)
		Calc.clear.PerformClick()
		Keys("9")
		Calc.plusminus.PerformClick()
		Calc.squareroot.PerformClick()
		Assert.Equal("Error", Shown)
		Calc.clear.PerformClick()
		Keys("0")
		Calc.inverse.PerformClick()
		Assert.Equal("Error", Shown)
	End Sub

	<Fact>
	Public Sub ConstantModeRepeatsTheLastOperation()
		Calc.konstant.PerformClick()
		Assert.Equal("K +", Calc.konstant.Text)
		Keys("5*2=")
		Assert.Equal("10", Shown)
		' With K on, the 5 and the * are kept, so a new 3= gives 5*3 = 15.
		Keys("3=")
		Assert.Equal("15", Shown)
	End Sub
End Class
