''' <summary>
''' Checks the trig, hyperbolic, conversion and constant keys, whose function is picked by stepping
''' a caption with an up or back key. Apply does the stepping, enters the value (with +/- for a
''' leading minus) and presses the function key. Each check reads the tape's last line, the display
''' or the key's caption.
''' </summary>
Public Class FunctionTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub TrigonometricFunctionsAreChosenUnderTheCosKey()
		Apply(1, Calc.trigonometry, "30", Calc.trigfunction)
		Assert.Equal("sin 30°   (= 0.5)", Tape.Last())
		Apply(3, Calc.trigonometry, "0.5", Calc.trigfunction)
		Assert.Equal("sin-1 0.5   (= 30°)", Tape.Last())
		Apply(5, Calc.trigback, "45", Calc.trigfunction)
		Assert.Equal("cot 45°   (= 1)", Tape.Last())
	End Sub

	<Fact>
	Public Sub InverseFunctionsNameTheirDomain()
		' Each tuple holds the caption steps, the value and the display message expected when the
		' value lies outside the chosen inverse function's domain; clear follows each case.
		For Each item In {Tuple.Create(4, "2", "value^2 > 1"), Tuple.Create(1, "1", "value^2 = 1"), Tuple.Create(4, "0.5", "value^2 < 1"), Tuple.Create(0, "-2", "value^2 < 1"), Tuple.Create(2, "1", "value^2 > 1")}
			Apply(item.Item1, Calc.trigonometry, item.Item2, Calc.trigfunction)
			Assert.Equal(item.Item3, Shown)
			Calc.clear.PerformClick()
		Next
	End Sub

	<Fact>
	Public Sub InverseTangentAndSinhKeepTheSignAboveTheUnitRange()
		' 63.434949° is arctan 2 in degrees and -1.443635 is asinh(-2), so a negative entry keeps
		' its sign in the result.
		For Each item In {Tuple.Create(5, "2", "63.434949°"), Tuple.Create(0, "-2", "-63.434949°"), Tuple.Create(5, "-2", "-1.443635")}
			Apply(item.Item1, Calc.trigonometry, item.Item2, Calc.trigfunction)
			Assert.EndsWith("(= " & item.Item3 & ")", Tape.Last())
		Next
	End Sub

	<Fact>
	Public Sub HyperbolicFunctionsAndTheirInverses()
		' The values pair off: cosh 0 = 1, sinh 1 = 1.175201, cosh 1 = 1.543081 and tanh 1 =
		' 0.761594, so their inverses give back 1.
		For Each item In {Tuple.Create(6, "0", "1"), Tuple.Create(1, "1", "1.175201"), Tuple.Create(2, "1.543081", "1"), Tuple.Create(1, "1.175201", "1"), Tuple.Create(1, "0.761594", "1")}
			Apply(item.Item1, Calc.trigonometry, item.Item2, Calc.trigfunction)
			Assert.EndsWith("(= " & item.Item3 & ")", Tape.Last())
		Next
	End Sub

	<Fact>
	Public Sub ConversionsAreChosenUnderTheLogKey()
		Apply(0, Calc.ConversionAdv, "100", Calc.Conversion)
		Assert.Equal("log 100   (= 2)", Tape.Last())
		' 5! = 120, 212°F is 100°C, and 12.5125° is 12°30'45'' because 0.5125*60 = 30.75 minutes
		' and 0.75*60 = 45 seconds.
		For Each item In {Tuple.Create(4, "5", "n! 5   (= 120)"), Tuple.Create(1, "212", " 212°F   (= 100°C)"), Tuple.Create(14, "12.5125", " 12.5125°   (= 12°30'45'')")}
			Apply(item.Item1, Calc.ConversionAdv, item.Item2, Calc.Conversion)
			Assert.Equal(item.Item3, Tape.Last())
		Next
		Calc.conversionreverse.PerformClick()
		Assert.Equal("P>a", Calc.Conversion.Text)
		Calc.regression.PerformClick()
		Apply(7, Calc.ConversionAdv, "212", Calc.Conversion)
		Assert.Equal("°F>C", Calc.Conversion.Text)
	End Sub

	<Fact>
	Public Sub ConstantsAreChosenUnderThePiKey()
		Apply(0, Calc.cnstadv, "", Calc.constants)
		' Pi shows rounded to ten decimals, while e shows at full double precision.
		Assert.Equal("3.1415926536", Shown)
		Calc.clear.PerformClick()
		Apply(1, Calc.cnstadv, "", Calc.constants)
		Assert.Equal("2.718281828459045", Shown)
		Apply(2, Calc.cnstntreverse, "", Calc.constants)
		Assert.Equal("rand", Calc.constants.Text)
		Assert.InRange(CDbl(Shown), 0.0, 1.0)
		Calc.clear.PerformClick()
		Apply(3, Calc.cnstadv, "", Calc.constants)
		Keys("*2=")
		' Twice the constant is 5.99584916E8, so the constant shown was 2.99792458E8.
		Assert.Equal("5.99584916E8", Shown)
	End Sub
End Class
