' Handles the calculator form's button clicks: digit and decimal entry, exponent entry and its
' sign, ten memory slots, built-in constants, percent, square root, reciprocal, operator keys,
' clear and the paper-tape archive. The handlers share form-level state. eror latches an error and
' gates most handlers until clear_Click resets it; digitcount, decimalcount and operationexecute
' track the number being typed; operation and runningtotal track pending arithmetic; tapelist and
' rw hold the tape lines. Before reading Display.Text as a number, handlers call qualify and then
' check100, and computed results go through processnumber before stump is read back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Calculator
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Steps memset through slots 0 to 9, wrapping from 9 back to 0. Starting from 3, for example,
	''' the label reads "Memory - 4" and memset becomes 4. A memset outside 0 to 9 matches no case
	''' and is left as it is.
	''' </summary>
	Private Sub selectMem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles selectMem.Click
		
		If eror = 0 Then
			
			Select Case memset
				
				Case 0
					lblMemory.Text = "Memory - 1"
					memset = 1
					
				Case 1
					lblMemory.Text = "Memory - 2"
					memset = 2
					
				Case 2
					lblMemory.Text = "Memory - 3"
					memset = 3
					
				Case 3
					lblMemory.Text = "Memory - 4"
					memset = 4
					
				Case 4
					lblMemory.Text = "Memory - 5"
					memset = 5
					
				Case 5
					lblMemory.Text = "Memory - 6"
					memset = 6
					
				Case 6
					lblMemory.Text = "Memory - 7"
					memset = 7
					
				Case 7
					lblMemory.Text = "Memory - 8"
					memset = 8
					
				Case 8
					lblMemory.Text = "Memory - 9"
					memset = 9
					
				Case 9
					lblMemory.Text = "Memory - 0"
					memset = 0
					
			End Select
			
			' The list box shows only the contents of the newly selected slot.
			Mem.Items.Clear()
			Mem.Items.Add("  " & VB6.Format(memory(memset)))
			
		End If
		
	End Sub
	
	''' <summary>
	''' Stores the trimmed display text as a string in the current slot, unless check100 sets goeror
	''' to 2. In that case the entry is only marked finished.
	''' </summary>
	Private Sub setmemory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles setmemory.Click
		
		If eror = 0 Then
			Call check100()
			
			If goeror = 2 Then
				operationexecute = 1
				decimalcount = 0
			Else
				memory(memset) = VB.Trim(Display.Text)
				
				Mem.Items.Clear()
				Mem.Items.Add(" " & memory(memset))
				
				digitcount = 0
				
				' Text that is not numeric, such as a typed label, stays in the slot but is
				' removed from the display.
				If IsNumeric(Display.Text) = False Then
					Display.Text = ""
				End If
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Memory slots hold strings, so a slot can hold a number or free text, and adding follows
	''' whichever case applies.
	''' </summary>
	Private Sub addmemory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles addmemory.Click
		
		If eror = 0 Then
			
			' A failed conversion in CDbl jumps to errortrap, which shows "Error" and latches
			' eror.
			On Error GoTo errortrap
			
			Dim memdf As String
			
			' An empty slot counts as non-numeric, so it takes the text-append path.
			If IsNumeric(memory(memset)) And memory(memset) <> "" Then
				memdf = "yes"
			Else
				memdf = "no"
			End If
			
			response = 0
			response = qualify(Display.Text)
			
			' A qualify result of 0 is the case the other handlers reject as an operand, so here
			' the display is joined as text instead. Joined onto a numeric slot it gets a space,
			' so slot "5" with display "kg" becomes "5 kg".
			If response = 0 Then
				If memdf = "no" Then
					memory(memset) = memory(memset) & Display.Text
					Display.Text = ""
				Else
					memory(memset) = memory(memset) & " " & VB.Trim(Display.Text)
					Display.Text = ""
				End If
				
			Else
				
				
				' When both are numbers, the sum is formatted by processnumber and read back from
				' stump. For example, "5" and "3" store the formatted 8.
				If memdf = "yes" Then
					Call check100()
					If goeror = 2 Then
						
						operationexecute = 1
						decimalcount = 0
						
						Exit Sub
					End If
					Call processnumber(Str(CDbl(memory(memset)) + CDbl(Display.Text)))
					memory(memset) = stump
				Else
					Call changememorynumber("add")
				End If
				
			End If
			Mem.Items.Clear()
			Mem.Items.Add(" " & memory(memset))
			digitcount = 0
			
			' The trap is switched off before the normal exit, so the errortrap lines run only
			' after a real error.
			On Error GoTo 0
			
			Exit Sub
errortrap: 
			Display.Text = "Error"
			ebox.Visible = False
			eror = 1
			
		End If
		
	End Sub
	
	''' <summary>
	''' Subtracting works as the opposite of adding. A text display is cut out of a text slot, or
	''' put in front of a numeric slot, and numbers are subtracted.
	''' </summary>
	Private Sub submemory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles submemory.Click
		
		If eror = 0 Then
			Dim memdf As String
			Dim MemoryRowLen As Integer
			Dim DisplayRowLen As Integer
			
			' Both lengths are taken before any change, and the search loop below uses these saved
			' values.
			MemoryRowLen = Len(memory(memset))
			DisplayRowLen = Len(Display.Text)
			
			If IsNumeric(memory(memset)) And memory(memset) <> "" Then
				memdf = "yes"
			Else
				memdf = "no"
			End If
			On Error GoTo errortrap
			
			response = 0
			response = qualify(Display.Text)
			
			If response = 0 Then
				If memdf = "no" Then
					' Slides a window of the display's length along the slot and removes the
					' matching text. For example, slot "abcXYdef" with display "XY" matches at i=4
					' and becomes "abc" & "def". A slot shorter than the display is left
					' unchanged.
					If MemoryRowLen >= DisplayRowLen Then
						For i = 1 To (MemoryRowLen - DisplayRowLen + 1) Step 1
							If Display.Text = Mid(memory(memset), (i), DisplayRowLen) Then
								memory(memset) = VB.Left(memory(memset), (i - 1)) & VB.Right(memory(memset), MemoryRowLen - (i + DisplayRowLen - 1))
								Display.Text = ""
							End If
						Next
					End If
				Else
					' Text goes in front of a numeric slot, so slot "5" with display "kg" becomes
					' "kg 5".
					memory(memset) = VB.Trim(Display.Text) & " " & memory(memset)
					Display.Text = ""
					
				End If
				
			Else
				
				
				If memdf = "yes" Then
					Call check100()
					If goeror = 2 Then
						
						operationexecute = 1
						decimalcount = 0
						
						Exit Sub
					End If
					' The display is subtracted from memory, so memory "10" minus display "4"
					' stores the formatted 6.
					Call processnumber(Str(CDbl(memory(memset)) - CDbl(Display.Text)))
					
					memory(memset) = stump
				Else
					Call changememorynumber("sub")
				End If
				
			End If
			
			Mem.Items.Clear()
			Mem.Items.Add(" " & memory(memset))
			digitcount = 0
			
		End If
		
' Unlike addmemory_Click, this trap shows no message and leaves eror unchanged.
errortrap: 
		
	End Sub
	
	''' <summary>
	''' Appends a single "E" to a number that is being entered. Nothing happens on an empty display,
	''' on a lone ".", or once finished is set by labelcmd_Click.
	''' </summary>
	Private Sub exponent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles exponent.Click
		
		
		If eror = 0 Then
			
			If Len(Display.Text) > 0 And Display.Text <> "." And finished = 0 Then
				operationexecute = 0
				digitcount = 1
				callanswer = 0
				' findlett reads searchtext and letter and answers in findletter, so these must be
				' set right before the call.
				searchtext = Display.Text
				letter = "E"
				Call findlett()
				callanswer = findletter
				
				' The "E" is appended only when findletter comes back 0.
				If callanswer = 0 Then
					Call inputsupport()
					If eror = 0 Then Display.Text = Display.Text & "E"
					' decimalcount is set to 1 so that decimalpoint_Click, which appends only when
					' decimalcount is 0, cannot put a point in the exponent.
					decimalcount = 1
					digitcount = 1
				End If
				
			End If
			
		End If
		
		
	End Sub
	
	''' <summary>
	''' Toggles constant mode. The caption "K -" pairs with konstanttrap 0 and "K +" with 1, and the
	''' square-root and reciprocal tape lines get a "K" prefix while it is 1.
	''' </summary>
	Private Sub konstant_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles konstant.Click
		
		If konstant.Text = "K -" Then
			konstant.Text = "K +"
			konstanttrap = 1
		Else
			konstant.Text = "K -"
			konstanttrap = 0
			' When constant mode is switched off with closekonstant set, the calculator is also
			' cleared through clear_Click.
			If closekonstant = 1 Then
				Call clear_Click(clear, New System.EventArgs())
				closekonstant = 0
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Writes the display text to the tape as a label line and then ends the current calculation.
	''' The running-total flags are reset, and finished is set, which stops exponent_Click from
	''' adding an "E".
	''' </summary>
	Private Sub labelcmd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles labelcmd.Click
		
		If eror = 0 Then
			
			tapelist(rw) = Display.Text
			Call writeout()
			rw = rw + 1
			Call scrolopen()
			Display.Text = ""
			listrow = listrow + 2
			finished = 1
			opec = 0
			runningtotal = 0
			runtotal = 0
			ebox.Visible = False
		End If
		
	End Sub
	
	''' <summary>
	''' Flips the sign of the exponent in the display. findpos reports a position for "E", "-" and
	''' "+", and a position of 0 is treated as not found.
	''' </summary>
	Private Sub negexp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles negexp.Click
		
		Dim disp As String
		Dim disp2 As String
		
		searchtext = Display.Text
		callanswer2 = 0
		letter = "E"
		Call findpos()
		callanswer2 = findposition
		callanswer1 = 0
		letter = "-"
		Call findpos()
		callanswer1 = findposition
		callanswer3 = 0
		letter = "+"
		Call findpos()
		callanswer3 = findposition
		
		' Any "+" is removed first, so "1.5E+3" becomes "1.5E3" before the sign is flipped.
		If callanswer3 <> 0 Then
			disp = VB.Left(Display.Text, callanswer3 - 1)
			disp2 = VB.Right(Display.Text, Len(Display.Text) - callanswer3)
			Display.Text = disp & disp2
			
		End If
		
		If callanswer2 <> 0 Then
			
			' callanswer1 is the last "-", so a "-" before the E is the mantissa's sign.
			If callanswer1 < callanswer2 Then
				
				' Inserts "-" right after the E. For "1.5E3", E is at 4, so the parts are "1.5E"
				' and "3", giving "1.5E-3", and ebox shows "-3".
				disp = VB.Left(Display.Text, callanswer2)
				disp2 = VB.Right(Display.Text, Len(Display.Text) - callanswer2)
				Display.Text = disp & "-" & disp2
				ebox.Text = "-" & disp2
			Else
				' Removes the character right after the E. For "1.5E-3", E is at 4 and the right
				' part is the last 6-5=1 character, giving "1.5E3".
				disp = VB.Left(Display.Text, callanswer2)
				disp2 = VB.Right(Display.Text, Len(Display.Text) - (callanswer2 + 1))
				Display.Text = disp & disp2
				ebox.Text = disp2
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Puts the selected constant into the display. pii records which constant was used, and
	''' percent_Click uses pii=1 to tag its tape line "(pi)".
	''' </summary>
	Private Sub constants_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles constants.Click
		
		Call fixdecimalplaces()
		
		
		If eror = 0 Then
			
			' A named constant replaces the entry only when no digits have been typed yet.
			If digitcount = 0 Then
				Call inputsupport()
				If eror <> 0 Then Exit Sub
				Select Case Me.constants.Text
					
					'pai
					Case "pi"
						Display.Text = "3.1415926536"
						pii = 1
						
						'the constant e
					Case "e"
						Display.Text = "2.718281828459045"
						pii = 2
						
					Case "c"
						Display.Text = "299792458"
						pii = 3
						
					Case "h"
						Display.Text = "6.626176E-34"
						pii = 4
						
					Case "mol"
						Display.Text = "6.022045E23"
						pii = 5
						
					Case "G"
						Display.Text = "6.672E-11"
						pii = 6
						
					Case "k"
						Display.Text = "1.380662E-23"
						pii = 7
						
					Case "R"
						Display.Text = "8.3145"
						pii = 8
						
					Case "R2"
						Display.Text = "0.082058"
						pii = 9
				End Select
			End If
			
			' The random value is produced whatever digitcount is, rounded to the number of places
			' in Decimalplaces.Text.
			If constants.Text = "rand" Then
				
				Call Randomize()
				Display.Text = CStr(System.Math.Round(Rnd(), CInt(Decimalplaces.Text)))
				
			End If
			
			Call expbox()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Advances the constant caption in a fixed cycle that ends with "rand" and wraps back to "pi".
	''' A caption not in the cycle is left unchanged.
	''' </summary>
	Private Sub cnstadv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cnstadv.Click
		
		Select Case constants.Text
			Case "pi": constants.Text = "e"
			Case "e": constants.Text = "c"
			Case "c": constants.Text = "mol"
			Case "mol": constants.Text = "G"
			Case "G": constants.Text = "k"
			Case "k": constants.Text = "h"
			Case "h": constants.Text = "R"
			Case "R": constants.Text = "R2"
			Case "R2": constants.Text = "rand"
			Case "rand": constants.Text = "pi"
		End Select
		
		
	End Sub
	
	''' <summary>
	''' Percent behaves in one of two ways: with no pending operation it starts or extends a running
	''' product, and with a pending operation it builds the second operand.
	''' </summary>
	Private Sub percent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles percent.Click
		
		If eror = 0 Then
			
			If operation = "" Then
				
				' A running total that director has not yet handled is passed to director, with
				' "%" as the new operation.
				If directed = 0 And runningtotal = 1 Then
					
					Call director()
					operation = "%"
					directed = 0
					
				Else
					
					response = 0
					response = qualify(Display.Text)
					
					If response = 0 Then
						Display.Text = "Re-enter."
						
						operationexecute = 1
						decimalcount = 0
						
					Else
						
						Call check100()
						If goeror = 2 Then
							
							operationexecute = 1
							decimalcount = 0
							
							Exit Sub
						End If
						
						If eror <> 0 Then
							
							Exit Sub
						End If
						
						' A tape line is written only when no earlier step has printed one. The
						' suffix is " %" by default, "(mem)" after a memory recall, and "(pi)"
						' after pi, which takes precedence.
						If preprint = 0 And closepare = 0 Then
							
							memred = " %"
							If memread = 1 Then
								memred = "     (mem)"
							End If
							If pii = 1 Then
								memred = "       (pi)"
							End If
							If runningtotal = 0 Then
								tapelist(rw) = "   " & Display.Text & memred
							Else
								tapelist(rw) = "% " & Display.Text & memred
							End If
							pii = 0
							memread = 0
							memred = ""
							Call writeout()
							
							rw = rw + 1
							Call scrolopen()
						End If
						
						closepare = 0
						preprint = 0
						
						If runningtotal = 0 Then
							
							' On the first entry the value becomes a fraction, so 25 becomes 0.25.
							' The decimal copy firstnumberc is kept only up to a magnitude of 1E15
							' and is otherwise set to 0.
							firstnumber = CDbl(Display.Text) / 100
							
							If Math.Abs(CDbl(Display.Text)) <= 1000000000000000.0# Then
								firstnumberc = CDec(CDbl(Display.Text) / 100)
							Else
								firstnumberc = 0
							End If
							
						Else
							
							' Inside a running total the percentage scales the total, so a total
							' of 200 and a display of 10 give 20.
							firstnumber = firstnumber * CDbl(Display.Text) / 100
							
							If Math.Abs(firstnumber + CDbl(Display.Text)) <= 1000000000000000.0# Then
								firstnumberc = CDec(CDbl(firstnumberc) * CDbl(Display.Text) / 100)
							Else
								firstnumberc = 0
							End If
							
							Display.Text = Str(firstnumber)
							Call scrolopen()
							
						End If
						
						runningtotal = 1
						Call functionsupport()
						
						operation = "%"
						
					End If
					
				End If
				
			Else
				
				' With a pending operation, percent makes the second operand and then runs equals.
				' For example, 200 + 10% gives a second operand of 20. percentmode (1 for *, 2 for +
				' or -, 3 for /) tells equal_Click which form was used.
				If operation = "*" Then
					secondnumber = CDbl(Display.Text) / 100
					percentmode = 1
				End If
				
				If operation = "+" Or operation = "-" Then
					secondnumber = firstnumber * CDbl(Display.Text) / 100
					percentmode = 2
				End If
				
				If operation = "/" Then
					secondnumber = CDbl(Display.Text) / 100
					percentmode = 3
				End If
				
				Call equal_Click(equal, New System.EventArgs())
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' inputsupport can itself set eror, so eror is checked again before the digit is appended. The
	''' other digit keys follow the same pattern.
	''' </summary>
	Private Sub bttn0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn0.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "0"
		End If
		
	End Sub
	
	Private Sub bttn1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn1.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "1"
		End If
		
	End Sub
	
	Private Sub bttn2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn2.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "2"
		End If
		
	End Sub
	
	Private Sub bttn3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn3.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "3"
		End If
		
	End Sub
	
	Private Sub bttn4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn4.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "4"
		End If
		
	End Sub
	
	Private Sub bttn5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn5.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "5"
		End If
		
	End Sub
	
	Private Sub bttn6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn6.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "6"
		End If
		
	End Sub
	
	Private Sub bttn7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn7.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "7"
		End If
		
	End Sub
	
	Private Sub bttn8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn8.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "8"
		End If
		
	End Sub
	
	Private Sub bttn9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bttn9.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror = 0 Then Display.Text = Display.Text & "9"
		End If
		
	End Sub
	
	Private Sub ClearList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClearList.Click
		
		On Error GoTo errortrap
		' The relative path resolves against the working directory. A failure to open or write
		' closes the file and latches eror.
		FileOpen(1, "papertape-archive.txt", OpenMode.Append)
		
		' Each of the rw tape lines is appended to the archive and then blanked.
		For i = 0 To rw - 1
			
			PrintLine(1, tapelist(i))
			tapelist(i) = ""
			
		Next 
		
		FileClose()
		On Error GoTo 0
		
		' The on-screen tape, the row count and the scroll range are reset only after the whole
		' archive has been written.
		papertape.Items.Clear()
		rw = 0
		overlongs = 0
		Scrolltape.Maximum = 0
		Scrolltape.Minimum = 0
		
		Exit Sub
errortrap: 
		FileClose()
		' The same message is shown whatever caused the failure.
		Display.Text = "No C: drive"
		eror = 1
		
	End Sub
	
	Private Sub decimalpoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles decimalpoint.Click
		
		If eror = 0 Then
			Call inputsupport()
			If eror <> 0 Then Exit Sub
			' A point typed with no digits replaces the display with "0", so typing ".5" shows
			' "0.5".
			If digitcount = 0 Then
				
				Display.Text = "0"
				
			End If
			
			If operationexecute = 1 Then
				
				operationexecute = 0
				
			End If
			
			' decimalcount allows only one point per entry.
			If decimalcount = 0 Then
				
				Display.Text = Display.Text & "."
				decimalcount = 1
				digitcount = digitcount + 1
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Resets every calculation and entry flag. It runs even while eror is set, because zero clears
	''' eror, which makes clear the way out of the error latch.
	''' </summary>
	Private Sub clear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles clear.Click
		
		dmsplacesset = 0
		lockout = 0
		n = 0
		rgon = 0
		Display.Text = ""
		operationexecute = 0
		firstnumber = 0
		firstnumberc = 0
		firstnumbersquared = 0
		runningtotal = 0
		runtotal = 0
		stackpost = 0
		operation = ""
		preprint = 0
		meancount = 0
		random = 0
		blocker = 0
		regression.Text = "Lreg"
		multipleregression.Text = "Mreg"
		memread = 0
		
		ebox.Visible = False
		
		If konstanttrap = 1 Then
			
			konstant.Text = "K -"
			konstanttrap = 0
			
		End If
		
		' scrll = -1 is set before mean_Click is called, the same way the operator keys do it.
		scrll = -1
		Call mean_Click(mean, New System.EventArgs())
		Call zero()
		
	End Sub
	
	''' <summary>
	''' Resets the entry counters, the second operand and the error latch. clear_Click calls it
	''' last.
	''' </summary>
	Sub zero()
		decimalcount = 0
		digitcount = 0
		secondnumber = 0
		secondnumberc = 0
		eror = 0
		answerc = 0
	End Sub
	
	''' <summary>
	''' While operation is "i", the operator keys do nothing. opp identifies the key: 2 for minus, 3
	''' for times, 4 for divide.
	''' </summary>
	Private Sub divide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles divide.Click
		
		If operation = "i" Then
			
			Exit Sub
			
		End If
		
		opp = 4
		
		If scrll <> 0 Then
			scrll = -1
			Call mean_Click(mean, New System.EventArgs())
		End If
		
		' A running total that director has not yet handled goes to director. Otherwise the key
		' goes through operatorkey.
		If directed = 0 And runningtotal = 1 Then
			Call director()
			operation = "/"
			directed = 0
		Else
			Call operatorkey()
		End If
		
	End Sub
	
	''' <summary>
	''' Choosing an entry in the memory list empties the list.
	''' </summary>
	Private Sub Mem_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mem.SelectedIndexChanged
		
		Mem.Items.Clear()
		
	End Sub
	
	''' <summary>
	''' Replaces the display with its square root and logs the step on the tape. A negative value
	''' latches the error state.
	''' </summary>
	Private Sub squareroot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles squareroot.Click
		
		Call fixdecimalplaces()
		
		If operation = "i" Then
			
			Exit Sub
			
		End If
		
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
			
		Else
			
			Call check100()
			If goeror = 2 Then
				
				operationexecute = 1
				decimalcount = 0
				
				Exit Sub
				
			End If
			
			If eror = 0 Then
				
				' oppar is 0 inside a running total and 2 otherwise.
				If runningtotal = 1 Then
					
					oppar = 0
					
				Else
					
					oppar = 2
					
				End If
				
				If CDbl(Display.Text) < 0 Then
					
					Display.Text = "Error"
					ebox.Visible = False
					eror = 1
					
				Else
					
					' runner keeps the original operand for the tape line. For example, 16 is
					' logged as "q  16   (= 4)", preceded by the pending operation and "K" in
					' constant mode.
					runner = Display.Text
					Display.Text = CStr(System.Math.Sqrt(CDbl(Display.Text)))
					Call processnumber(Display.Text)
					
					runner2 = stump
					' No tape line is written while rgon is set.
					If rgon = 0 Then
						If konstanttrap = 0 Then
							tapelist(rw) = operation & "q  " & runner & "   (= " & runner2 & ")"
						Else
							tapelist(rw) = "K" & operation & "q  " & runner & "   (= " & runner2 & ")"
						End If
						Call writeout()
						rw = rw + 1
						Call scrolopen()
						preprint = 1
					End If
					
					operationexecute = 1
					decimalcount = 0
					digitcount = 1
					equalsign = 1
					
					Call expbox()
				End If
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' Replaces the display with its reciprocal, following the same steps as squareroot_Click, and
	''' latches the error state for 0.
	''' </summary>
	Private Sub inverse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles inverse.Click
		
		Call fixdecimalplaces()
		
		If operation = "i" Then
			
			Exit Sub
			
		End If
		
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
		Else
			
			Call check100()
			If goeror = 2 Then
				
				operationexecute = 1
				decimalcount = 0
				Exit Sub
				
			End If
			
			If eror = 0 Then
				
				If runningtotal = 1 Then
					
					oppar = 0
					
				Else
					
					oppar = 2
					
				End If
				
				If CDbl(Display.Text) = 0 Then
					
					Display.Text = "Error"
					ebox.Visible = False
					eror = 1
					
				Else
					
					runner = Display.Text
					' 4 gives 0.25, and Str puts a leading space before positive numbers. The tape
					' uses the processnumber result read back from stump.
					Display.Text = Str(1 / CDbl(Display.Text))
					
					Call processnumber(Display.Text)
					
					runner2 = stump
					If rgon = 0 Then
						If konstanttrap = 0 Then
							tapelist(rw) = operation & "v  " & runner & "   (= " & runner2 & ")"
						Else
							tapelist(rw) = "K" & operation & "v  " & runner & "   (= " & runner2 & ")"
						End If
						Call writeout()
						rw = rw + 1
						Call scrolopen()
						preprint = 1
					End If
					
					equalsign = 1
					
					Call expbox()
					
				End If
				
				' These flags are set even when a 0 input has latched the error state.
				operationexecute = 1
				decimalcount = 0
				digitcount = 1
				
			End If
			
		End If
		
	End Sub
	
	Private Sub minus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles minus.Click
		
		If operation = "i" Then
			
			Exit Sub
			
		End If
		
		' opp 2 marks minus. The routing is the same as in divide_Click.
		opp = 2
		
		If scrll <> 0 Then
			scrll = -1
			Call mean_Click(mean, New System.EventArgs())
		End If
		
		If directed = 0 And runningtotal = 1 Then
			Call director()
			operation = "-"
			directed = 0
		Else
			Call operatorkey()
		End If
		
	End Sub
	
	''' <summary>
	''' Forwards the popup event to Advert_Click, so both events show the same dialog.
	''' </summary>
	Public Sub Advert_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Advert.Popup
		Advert_Click(eventSender, eventArgs)
	End Sub
	
	''' <summary>
	''' Fills the help box's text labels and then shows it as a modal dialog.
	''' </summary>
	Public Sub Advert_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Advert.Click
		helpbox1.sacks.Text = "It is challenging to combine a novel with ´lectures´ and Galdenex does so ingeniously in GALEN´S LECTURES. It is certainly very readable."
		helpbox1.Sacks2.Text = "-- Oliver Sacks, M.D., Author of AWAKENINGS, THE MAN WHO MISTOOK HIS WIFE FOR A HAT and UNCLE TUNGSTEN."
		helpbox1.Hoffmann.Text = "The chemistry within the lectures is beautifully done. The chemistry outside of the lectures is excellent. The lectures and the remainder of the narrative are in a symbiotic relationship.  Galen is a well worked through and believable character."
		helpbox1.Hoffmann2.Text = "-- Dr. Roald Hoffmann, Frank H. T. Rhodes Professor of Humane Letters at Cornell University and 1981 Nobel Laureate."
		helpbox1.Volk.Text = "A well crafted story for those with an interest in chemistry. A unique and recommended narrative."
		helpbox1.Volk2.Text = "-- Carol Volk, Midwest Book Review"
		helpbox1.Robbins.Text = "A compelling story. I really enjoyed it very much."
		helpbox1.Robbins2.Text = "-- Jeffrey Robbins, Editor, Perseus Books."
		helpbox1.ShowDialog()
	End Sub
	
	Private Sub times_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles times.Click
		
		If operation = "i" Then
			Exit Sub
		End If
		' opp 3 marks times. The routing is the same as in divide_Click.
		opp = 3
		If scrll <> 0 Then
			scrll = -1
			Call mean_Click(mean, New System.EventArgs())
		End If
		If directed = 0 And runningtotal = 1 Then
			Call director()
			operation = "*"
			directed = 0
		Else
			Call operatorkey()
		End If
		
	End Sub
End Class
