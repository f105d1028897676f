Public Class FunctionTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub TrigonometricAndHyperbolicFunctionsAreChosenUnderTheCosKey()
		Calc.trigonometry.PerformClick()
		Assert.Equal("sin", Calc.trigfunction.Text)
		Keys("30")
		Calc.trigfunction.PerformClick()
		Assert.Equal("sin 30°   (= 0.5)", Tape.Last())
		Calc.trigonometry.PerformClick()
		Calc.trigonometry.PerformClick()
		Calc.trigonometry.PerformClick()
		Assert.Equal("sin-1", Calc.trigfunction.Text)
		Keys("0.5")
		Calc.trigfunction.PerformClick()
		Assert.Equal("sin-1 0.5   (= 30°)", Tape.Last())
		Calc.trigback.PerformClick()
		Calc.trigback.PerformClick()
		Calc.trigback.PerformClick()
		Calc.trigback.PerformClick()
		Calc.trigback.PerformClick()
		Assert.Equal("cot", Calc.trigfunction.Text)
		Keys("45")
		Calc.trigfunction.PerformClick()
		Assert.Equal("cot 45°   (= 1)", Tape.Last())
	End Sub

	<Fact>
	Public Sub InverseFunctionsNameTheirDomain()
		For Each item In {Tuple.Create(4, "2", "value^2 > 1"), Tuple.Create(1, "1", "value^2 = 1"), Tuple.Create(4, "0.5", "value^2 < 1"), Tuple.Create(2, "1", "value^2 > 1")}
			For press = 1 To item.Item1
				Calc.trigonometry.PerformClick()
			Next
			Keys(item.Item2)
			Calc.trigfunction.PerformClick()
			Assert.Equal(item.Item3, Shown)
			Calc.clear.PerformClick()
		Next
	End Sub

	<Fact>
	Public Sub InverseTangentAndSinhKeepTheSignAboveTheUnitRange()
		For Each item In {Tuple.Create(5, "2", "63.434949°"), Tuple.Create(0, "-2", "-63.434949°"), Tuple.Create(5, "-2", "-1.443635")}
			For press = 1 To item.Item1
				Calc.trigonometry.PerformClick()
			Next
			Keys(item.Item2.TrimStart("-"c))
			If item.Item2.StartsWith("-") Then Calc.plusminus.PerformClick()
			Calc.trigfunction.PerformClick()
			Assert.EndsWith("(= " & item.Item3 & ")", Tape.Last())
		Next
	End Sub

	<Fact>
	Public Sub HyperbolicFunctionsAndTheirInverses()
		For Each item In {Tuple.Create(6, "0", "1"), Tuple.Create(1, "1", "1.175201"), Tuple.Create(2, "1.543081", "1"), Tuple.Create(1, "1.175201", "1"), Tuple.Create(1, "0.761594", "1")}
			For press = 1 To item.Item1
				Calc.trigonometry.PerformClick()
			Next
			Keys(item.Item2)
			Calc.trigfunction.PerformClick()
			Assert.EndsWith("(= " & item.Item3 & ")", Tape.Last())
		Next
	End Sub

	<Fact>
	Public Sub ConversionsAreChosenUnderTheLogKey()
		Keys("100")
		Calc.Conversion_Renamed.PerformClick()
		Assert.Equal("log 100   (= 2)", Tape.Last())
		For Each item In {Tuple.Create(4, "5", "n! 5   (= 120)"), Tuple.Create(1, "212", " 212°F   (= 100°C)"), Tuple.Create(14, "12.5125", " 12.5125°   (= 12°30'45'')")}
			For press = 1 To item.Item1
				Calc.ConversionAdv.PerformClick()
			Next
			Keys(item.Item2)
			Calc.Conversion_Renamed.PerformClick()
			Assert.Equal(item.Item3, Tape.Last())
		Next
		Calc.conversionreverse.PerformClick()
		Assert.Equal("P>a", Calc.Conversion_Renamed.Text)
	End Sub

	<Fact>
	Public Sub ConstantsAreChosenUnderThePiKey()
		Calc.constants_Renamed.PerformClick()
		Assert.Equal("3.1415926536", Shown)
		Calc.clear.PerformClick()
		Calc.cnstadv.PerformClick()
		Calc.constants_Renamed.PerformClick()
		Assert.Equal("2.718281828459045", Shown)
		Calc.cnstntreverse.PerformClick()
		Calc.cnstntreverse.PerformClick()
		Assert.Equal("rand", Calc.constants_Renamed.Text)
		Calc.constants_Renamed.PerformClick()
		Dim random As Double = CDbl(Shown)
		Assert.InRange(random, 0.0, 1.0)
		Calc.clear.PerformClick()
		Calc.cnstadv.PerformClick()
		Calc.cnstadv.PerformClick()
		Calc.cnstadv.PerformClick()
		Calc.constants_Renamed.PerformClick()
		Keys("*2=")
		Assert.Equal("5.99584916E8", Shown)
	End Sub
End Class
