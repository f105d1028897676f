' Handles part of the calculator form's buttons: stepping the conversion and trig function labels
' forward and back, preparing the display for digit entry, squaring the displayed number, toggling
' its sign, and exiting. The squaring handler validates the display, computes the result, and
' writes a paper-tape line when rgon is 0. Exit2 saves memories, statistics data and display state
' to a text file before ending the program. All handlers share the form's fields, such as eror,
' operationexecute, digitcount and decimalcount.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Calculator
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Steps Conversion backward through the same 20-label cycle that ConversionAdv_Click steps
	''' forward, so "log" wraps to "dms"; text not in the cycle is left unchanged.
	''' </summary>
	Private Sub conversionreverse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles conversionreverse.Click
		'two 2s in a row calculator
		Select Case Conversion.Text
			Case "log"
				Conversion.Text = "dms" '("conversion") reversed
			Case "ln"
				Conversion.Text = "log"
			Case "10^"
				Conversion.Text = "ln"
			Case "e^"
				Conversion.Text = "10^"
			Case "n!"
				Conversion.Text = "e^"
			Case "°F>C"
				Conversion.Text = "n!"
			Case "°C>F"
				Conversion.Text = "°F>C"
			Case "'>m"
				Conversion.Text = "°C>F"
			Case "m>'"
				Conversion.Text = "'>m"
			Case "l>q"
				Conversion.Text = "m>'"
			Case "q>l"
				Conversion.Text = "l>q"
			Case "k>p"
				Conversion.Text = "q>l"
			Case "p>k"
				Conversion.Text = "k>p"
			Case "°>r"
				Conversion.Text = "p>k"
			Case "r>°"
				Conversion.Text = "°>r"
			Case "c>J"
				Conversion.Text = "r>°"
			Case "J>c"
				Conversion.Text = "c>J"
			Case "a>P"
				Conversion.Text = "J>c"
			Case "P>a"
				Conversion.Text = "a>P"
			Case "dms"
				Conversion.Text = "P>a"
		End Select
	End Sub
	''' <summary>
	''' Prepares the display for a new digit: it clears the display after a finished calculation or
	''' a just-executed operation, and on the first digit of an entry. It then counts the digit and
	''' hides ebox.
	''' </summary>
	Private Sub inputsupport()
		If EULA1.EULAaccept.Checked = False Then
			'just quit: the callers check eror before they write to the display
			eror = 1
			Display.Text = ""
			Exit Sub 'paranoid?
		End If
		' After a finished calculation, zero() resets state before the new entry starts.
		If finished = 1 Then
			Call zero()
			finished = 0
		End If
		If operationexecute = 1 Then
			Display.Text = ""
			operationexecute = 0
		End If
		If digitcount = 0 Then Display.Text = ""
		digitcount = digitcount + 1
		follower = 0
		preprint = 0
		ebox.Visible = False
	End Sub
	''' <summary>
	''' Advances Conversion one step through a fixed cycle of 20 labels, wrapping "dms" back to
	''' "log".
	''' </summary>
	Private Sub ConversionAdv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ConversionAdv.Click
		'two in a row calculator
		Select Case Conversion.Text
			Case "log"
				Conversion.Text = "ln"
			Case "ln"
				Conversion.Text = "10^"
			Case "10^"
				Conversion.Text = "e^"
			Case "e^"
				Conversion.Text = "n!"
			Case "n!"
				Conversion.Text = "°F>C"
			Case "°F>C"
				Conversion.Text = "°C>F"
			Case "°C>F"
				Conversion.Text = "'>m"
			Case "'>m"
				Conversion.Text = "m>'"
			Case "m>'"
				Conversion.Text = "l>q"
			Case "l>q"
				Conversion.Text = "q>l"
			Case "q>l"
				Conversion.Text = "k>p"
			Case "k>p"
				Conversion.Text = "p>k"
			Case "p>k"
				Conversion.Text = "°>r"
			Case "°>r"
				Conversion.Text = "r>°"
			Case "r>°"
				Conversion.Text = "c>J"
			Case "c>J"
				Conversion.Text = "J>c"
			Case "J>c"
				Conversion.Text = "a>P"
			Case "a>P"
				Conversion.Text = "P>a"
			Case "P>a"
				Conversion.Text = "dms"
			Case "dms"
				Conversion.Text = "log"
		End Select
	End Sub
	''' <summary>
	''' Steps trigfunction backward through the 15-label cycle used by trigonometry_Click, so "cos"
	''' wraps to "cot".
	''' </summary>
	Private Sub trigback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles trigback.Click
		Select Case trigfunction.Text
			Case "cos"
				trigfunction.Text = "cot"
			Case "sin"
				trigfunction.Text = "cos"
			Case "tan"
				trigfunction.Text = "sin"
			Case "cos-1"
				trigfunction.Text = "tan"
			Case "sin-1"
				trigfunction.Text = "cos-1"
			Case "tan-1"
				trigfunction.Text = "sin-1"
			Case "cosh"
				trigfunction.Text = "tan-1"
			Case "sinh"
				trigfunction.Text = "cosh"
			Case "tanh"
				trigfunction.Text = "sinh"
			Case "csh-1"
				trigfunction.Text = "tanh"
			Case "snh-1"
				trigfunction.Text = "csh-1"
			Case "tnh-1"
				trigfunction.Text = "snh-1"
			Case "sec"
				trigfunction.Text = "tnh-1"
			Case "csc"
				trigfunction.Text = "sec"
			Case "cot"
				trigfunction.Text = "csc"
		End Select
	End Sub
	''' <summary>
	''' Advances trigfunction through 15 labels, wrapping "cot" back to "cos"; unknown text matches
	''' no case and stays as it is.
	''' </summary>
	Private Sub trigonometry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles trigonometry.Click
		Select Case trigfunction.Text
			Case "cos"
				trigfunction.Text = "sin"
			Case "sin"
				trigfunction.Text = "tan"
			Case "tan"
				trigfunction.Text = "cos-1"
			Case "cos-1"
				trigfunction.Text = "sin-1"
			Case "sin-1"
				trigfunction.Text = "tan-1"
			Case "tan-1"
				trigfunction.Text = "cosh"
			Case "cosh"
				trigfunction.Text = "sinh"
			Case "sinh"
				trigfunction.Text = "tanh"
			Case "tanh"
				trigfunction.Text = "csh-1"
			Case "csh-1"
				trigfunction.Text = "snh-1"
			Case "snh-1"
				trigfunction.Text = "tnh-1"
			Case "tnh-1"
				trigfunction.Text = "sec"
			Case "sec"
				trigfunction.Text = "csc"
			Case "csc"
				trigfunction.Text = "cot"
			Case "cot"
				trigfunction.Text = "cos"
		End Select
	End Sub
	''' <summary>
	''' Squares the displayed number. Input must pass qualify and check100 first; on rejection the
	''' display shows "Re-enter." and the next digit starts a fresh entry.
	''' </summary>
	Private Sub X2function_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles X2function.Click
		Call fixdecimalplaces()
		If operation = "i" Then Exit Sub
		' A nonzero scrll is set to -1 and mean_Click is run before the value is read.
		If scrll <> 0 Then
			scrll = -1
			Call mean_Click(mean, New System.EventArgs())
		End If
		response = 0
		response = qualify(Display.Text)
		If response = 0 Then
			Display.Text = "Re-enter."
			operationexecute = 1
			decimalcount = 0
			Exit Sub
		End If
		Call check100()
		If goeror = 2 Then
			operationexecute = 1
			decimalcount = 0
			Exit Sub
		End If
		If eror <> 0 Then
			Exit Sub
		End If
		If runningtotal = 1 Then
			oppar = 0
		Else
			oppar = 2
		End If
		' runner keeps the original text for the tape line, because Display.Text is overwritten by
		' the square next.
		runner = Display.Text
		Display.Text = CStr(CDbl(Display.Text) ^ 2)
		Call processnumber(Display.Text)
		runner2 = stump
		' Example: with display "3", operation "+" and konstanttrap 0, the tape line is "+d  3
		' (= " followed by stump as left by processnumber, then ")"; with konstanttrap nonzero it
		' gains a leading "K".
		If rgon = 0 Then
			If konstanttrap = 0 Then
				tapelist(rw) = operation & "d  " & runner & _
					"   " & "(= " & runner2 & ")"
			Else
				tapelist(rw) = "K" & operation & "d  " & runner & _
					"   " & "(= " & runner2 & ")"
			End If
			Call writeout()
			rw = rw + 1
			Call scrolopen()
			preprint = 1
		End If
		' The result counts as one entered digit and as an equals result, so the next digit key
		' replaces it rather than appending.
		operationexecute = 1
		decimalcount = 0
		digitcount = 1
		equalsign = 1
		Call expbox()
	End Sub
	Private Sub plusminus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles plusminus.Click
		If eror <> 0 Then Exit Sub
		' A result from Str has a leading space, which is dropped so the result is negated too.
		Display.Text = Trim(Display.Text)
		textlength = Len(Display.Text)
		' A leading "." gets a "0" so the string comparisons below classify it; ".5" becomes
		' "0.5", then "-0.5".
		If VB.Left(Display.Text, 1) = "." Then Display.Text = "0" + Display.Text
		Select Case Display.Text
			Case "0"
				If VB.Left(Display.Text, 1) = "-" Then
					Display.Text = VB.Right(Display.Text, textlength - 1)
				Else
					Display.Text = "-" & Display.Text
				End If
			Case "."
				Display.Text = "-."
			Case ""
				Display.Text = "-"
			' Case order matters, because the first matching case wins. Comparison is by string,
			' so "5" > "0" gets a minus sign, and "-5" < "0" because "-" sorts before "0", which
			' removes the sign.
			Case Is > "0"
				Display.Text = "-" & Display.Text
			Case Is < "0"
				Display.Text = VB.Right(Display.Text, textlength - 1)
			Case "-"
				Display.Text = ""
			Case "-."
				Display.Text = "."
		End Select
	End Sub
	Private Sub ExitButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitButton.Click
		' The tape list is cleared before End terminates the program.
		Call ClearList_Click(ClearList, New System.EventArgs())
		End
	End Sub

	Private Sub Exit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit2.Click
		' Any file error jumps to none, which closes files and reports the failure on the display
		' instead of exiting.
		On Error GoTo none
		' Every value goes on its own line in this fixed order, so the file's layout is defined by
		' position alone; some values, such as meancount, sumdeviations and meanvalue, are written
		' twice.
		FileOpen(1, "papertape calculator data.txt", OpenMode.Output)
		i = 0
		Do While i <= 9
			PrintLine(1, memory(i))
			i = i + 1
		Loop
		PrintLine(1, meancount)
		' For a numeric field, Nothing is 0, so these loops run only when there is data to write,
		' from index 1 to the count.
		If meancount <> Nothing Then
			For i = 1 To meancount
				PrintLine(1, meandata(i))
			Next i
		End If
		PrintLine(1, n1)
		PrintLine(1, n2)
		If n1 <> Nothing Then
			For i = 1 To n1
				PrintLine(1, Xinput(i))
				PrintLine(1, Yinput(i))
			Next i
		End If
		If n2 <> Nothing Then
			For i = 1 To n2
				PrintLine(1, X1input(i))
				PrintLine(1, X2input(i))
				PrintLine(1, Y2input(i))
			Next i
		End If
		PrintLine(1, a)
		PrintLine(1, b)
		PrintLine(1, a2)
		PrintLine(1, b1)
		PrintLine(1, b2)
		PrintLine(1, m)
		PrintLine(1, Decimalplaces.Text)
		PrintLine(1, firstnumber)
		PrintLine(1, meanvalue)
		PrintLine(1, sumdeviations)
		PrintLine(1, runningtotal)
		If operation = "" Then operation = "z"
		'''temp fix for some sort of infinite loop involving zero input from paper tape reload_______________
		PrintLine(1, opp)
		PrintLine(1, operation)
		PrintLine(1, tapeback)
		PrintLine(1, firstnumbersquared)
		PrintLine(1, Display.Text)
		PrintLine(1, trigfunction.Text)
		PrintLine(1, Conversion.Text)
		PrintLine(1, constants.Text)
		PrintLine(1, decimalcount)
		PrintLine(1, digitcount)
		PrintLine(1, operationexecute)
		PrintLine(1, sumdeviations)
		PrintLine(1, meancount)
		PrintLine(1, finished)
		PrintLine(1, firstnumberc)
		PrintLine(1, regression.Text)
		PrintLine(1, multipleregression.Text)
		PrintLine(1, secondnumber)
		PrintLine(1, secondnumberc)
		PrintLine(1, answerc)
		PrintLine(1, ebox.Visible)
		PrintLine(1, meanvalue)
		' End is reached only after a complete save.
		FileClose()
		End
none:
		FileClose()
		Display.Text = "No C: drive"
		eror = 1
	End Sub
End Class
