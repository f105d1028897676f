''' <summary>
''' Covers the statistics key's mean, variance, deviation and root-mean-square modes, picked by
''' pressing mean again, along with compound interest and the linear and multiple regression keys.
''' Values are entered with + and closed with =.
''' </summary>
Public Class StatisticsTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub StatKeyGivesMeanVarianceDeviationAndRms()
		Calc.mean.PerformClick()
		Assert.Equal(ChrW(181), Calc.mean.Text)
		Keys("1+2+3=")
		Assert.Equal("2", Shown)
		Calc.mean.PerformClick()
		Assert.Equal("s2", Calc.mean.Text)
		' The sample variance of 2, 4, 6 is (4+0+4)/2 = 4, shown on the display, and the
		' population value 8/3 goes on the tape.
		Keys("2+4+6=")
		Assert.Equal("4", Shown)
		Assert.Contains("   s2(pop.) = 2.666667", Tape)
		Calc.mean.PerformClick()
		Keys("2+4+6=")
		Assert.Equal("2", Shown)
		Calc.mean.PerformClick()
		' The root mean square of 3 and 4 is sqrt((9+16)/2) = 3.535533.
		Keys("3+4=")
		Assert.StartsWith("3.535533", Shown)
	End Sub

	<Fact>
	Public Sub CompoundInterestGivesTheBalance()
		Keys("1000+5")
		Calc.Interest.PerformClick()
		' 1000 at 5% for 2 periods gives 1000*1.05^2 = 1102.5.
		Keys("2=")
		Assert.Equal("1102.5", Shown)
		Assert.Contains("=   $  1102.5   balance.", Tape)
		Keys("2000+5")
		Calc.Interest.PerformClick()
		Calc.chkcurrency.PerformClick()
		Keys("2=")
		Assert.Equal("2205", Shown)
	End Sub

	<Fact>
	Public Sub LinearRegressionFitsAndPredicts()
		Calc.regression.PerformClick()
		' The pairs (1,2), (2,4), (3,6) fit y = 2x exactly, so m = 2, b = 0, and x = 5 predicts
		' 10.
		Enter(Calc.regression, "1", "2", "2", "4", "3", "6")
		Assert.Contains("m= 2   b= 0", Tape)
		Keys("5=")
		Assert.Equal("X= 5:  Y= 10", Tape.Last())
		Keys("5")
		Calc.backspace.PerformClick()
		Keys("=")
		Assert.Equal("Re-enter.", Shown)
	End Sub

	<Fact>
	Public Sub MultipleRegressionFitsAndPredicts()
		Calc.multipleregression.PerformClick()
		Enter(Calc.multipleregression, "1", "2", "9", "2", "1", "8", "3", "3", "15", "4", "1", "9")
		Assert.Contains(" m1=1.0185 m2=3.1852", Tape)
		Assert.Contains(" b=2.1296 std.er.=0.9526", Tape)
		Keys("=1=2=")
		Assert.Equal("X1=1, X2=2", Tape(Tape.Length - 2))
		Assert.Equal("  Y= 9.5185", Tape.Last())
	End Sub
End Class
