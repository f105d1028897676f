''' <summary>
''' Stores, adds, subtracts and recalls values in memory slots, switches slots with selectMem and
''' memdown, and saves and loads them through a data file. Mem.Items(0) shows the current slot, and
''' each check trims it.
''' </summary>
Public Class MemoryTests
	Inherits CalculatorTest

	Public Sub New()
		Start()
	End Sub

	<Fact>
	Public Sub SlotsStoreRecallAddAndSubtract()
		Keys("5")
		' Subtracting from an empty slot counts the slot as zero, which gives -5.
		Calc.submemory.PerformClick()
		Assert.Equal("-5", Calc.Mem.Items(0).ToString().Trim())
		Keys("12")
		Calc.setmemory.PerformClick()
		Keys("3")
		Calc.addmemory.PerformClick()
		Calc.clear.PerformClick()
		Keys("5")
		' 12 set, plus 3, minus 5 leaves 10 in the slot.
		Calc.submemory.PerformClick()
		Assert.Equal("10", Calc.Mem.Items(0).ToString().Trim())
		Calc.clear.PerformClick()
		Calc.readmemory.PerformClick()
		Assert.Equal("10", Shown)
		Calc.selectMem.PerformClick()
		Assert.Equal("Memory - 1", Calc.lblMemory.Text)
		Assert.Equal("", Calc.Mem.Items(0).ToString().Trim())
		' Two memdown steps take the label from 1 to 9, so the numbering wraps; switching there
		' shows the 10 stored before the first switch.
		Calc.memdown.PerformClick()
		Calc.memdown.PerformClick()
		Assert.Equal("Memory - 9", Calc.lblMemory.Text)
		Calc.selectMem.PerformClick()
		Assert.Equal("10", Calc.Mem.Items(0).ToString().Trim())
	End Sub

	<Fact>
	Public Sub SlotsHoldTextBesideNumbers()
		Keys("12")
		Calc.setmemory.PerformClick()
		' Text on the display is kept beside the number, so 12 becomes 12 kg.
		Calc.Display.Text = "kg"
		Calc.addmemory.PerformClick()
		Assert.Equal("12 kg", Calc.Mem.Items(0).ToString().Trim())
		Keys("3")
		Calc.addmemory.PerformClick()
		Calc.clear.PerformClick()
		Keys("5")
		Calc.submemory.PerformClick()
		Assert.Equal("10 kg", Calc.Mem.Items(0).ToString().Trim())
		Calc.readmemory.PerformClick()
		Assert.Equal("10", Shown)
		Calc.Display.Text = "kg"
		' Subtracting the same text removes it and leaves 10.
		Calc.submemory.PerformClick()
		Assert.Equal("10", Calc.Mem.Items(0).ToString().Trim())
		' Text alone is joined and cut: total plus s gives totals, and minus to removes "to",
		' leaving tals.
		Calc.Display.Text = "total"
		Calc.setmemory.PerformClick()
		Calc.Display.Text = "s"
		Calc.addmemory.PerformClick()
		Calc.Display.Text = "to"
		Calc.submemory.PerformClick()
		Assert.Equal("tals", Calc.Mem.Items(0).ToString().Trim())
	End Sub

	<Fact>
	Public Sub SaveMemoryAndLoadMemoryKeepTheSlots()
		Calc.Loadload.PerformClick()
		Assert.Equal("No data.", Shown)
		' A file of two bare number lines is not accepted as saved memory.
		File.WriteAllLines("papertape calculator data.txt", {"7", "8"})
		Calc.Loadload.PerformClick()
		Assert.Equal("No data.", Shown)
		Calc.clear.PerformClick()
		Keys("12")
		Calc.setmemory.PerformClick()
		Calc.selectMem.PerformClick()
		Calc.Display.Text = "rent"
		Calc.setmemory.PerformClick()
		Calc.SaveMemory.PerformClick()
		Keys("15%")
		Assert.Equal("   15 %", Tape.Last())
		Calc.Dispose()
		' The data file outlives the calculator, so a fresh start reloads both slots.
		Start()
		Calc.Loadload.PerformClick()
		Assert.Equal("12", Calc.Mem.Items(0).ToString().Trim())
		Calc.selectMem.PerformClick()
		Assert.Equal("rent", Calc.Mem.Items(0).ToString().Trim())
	End Sub
End Class
