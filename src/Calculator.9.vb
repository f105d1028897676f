' Implements the keys that drive a tape-printing calculator form: operator keys, equals, brackets,
' recalling a tape line, tape scrolling and the acceptance check at load. Each operator key goes
' through operatorkey, which folds the displayed number into a running first operand and stores
' the pending operation. equal_Click then combines that operand with the displayed second operand
' and writes the result rows to the tape. Values are carried twice, as Double (firstnumber, DT)
' and Decimal (firstnumberc, answerc), and chkcurrency.Text picks the track. Brackets push operand
' state onto parallel stack arrays indexed by stackpost, and CP_Click pops it. Every tape row is
' written to tapelist(rw), then writeout, rw + 1 and scrolopen.
Imports VB = Microsoft.VisualBasic
Partial Class Calculator
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' The regression modes bypass all arithmetic below. Otherwise the result goes to DT (Double)
	''' or answerc (Decimal), then its rounded text goes to savver for the tape.
	''' </summary>
	Private Sub equal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles equal.Click
		If operation = "reg" Then
			regression2()
			Exit Sub
		End If
		If operation = "Mreg" Then
			regressionMultiple()
			Exit Sub
		End If
		response = 0
		response = qualify(Display.Text)
		If response = 0 Then
			' A non-numeric display whose Val is 0, such as an empty one, leaves every field as it
			' was. Any other non-numeric text becomes a prompt, and operationexecute is set.
			If Val(Display.Text) = 0 Then
			Else
				Display.Text = "Re-enter."
				operationexecute = 1
				decimalcount = 0
				Exit Sub
			End If
		Else
			check100()
			' goeror = 2 after check100 stops the key before any state is touched.
			If goeror = 2 Then
				operationexecute = 1
				decimalcount = 0
				Exit Sub
			End If
			' The kept copies let constant mode restore the first operand at the end, after the
			' result has overwritten the working values.
			keptfirstnumber = firstnumber
			keptfirstnumberc = firstnumberc
			DT = firstnumber
			answerc = firstnumberc
			If eror = 0 Then
				If opec = 1 Then
					If percentmode = 0 Then
						secondnumber = Display.Text
					End If
					' Beyond a magnitude of 1e15 the Decimal operand is zeroed rather than
					' converted.
					If Math.Abs(CDbl(Display.Text)) <= 1e+15 Then
						secondnumberc = CDec(Display.Text)
						' The percent key has already made the second operand.
						If percentmode <> 0 Then secondnumberc = CDec(secondnumber)
					Else
						secondnumberc = 0
					End If
					' When a closing bracket or preprint has already put the operand on the tape,
					' digitcount is parked in parkeddigitcount so the tape line is skipped. It is restored
					' below so the arithmetic still runs.
					If closepare = 1 Or preprint = 1 Then
						parkeddigitcount = digitcount
						digitcount = 0
					End If
					If digitcount <> 0 Then
						'CONVERT TO PRINCIPLE:
						If rate <> 0 Then
							' This is the interest earned over secondnumberc periods. For example
							' principle 1000 at rate 5 for 2 periods gives 1000*1.1025 - 1000 =
							' 102.5. processnumber leaves its formatted text in stump.
							runner2 = Str(-principle + principle * ((1 + rate / 100) ^ secondnumberc))
							processnumber(runner2)
							memred = " pds. (= $" & stump & ")"
						End If
						processnumber(Str(secondnumber))
						runner2 = stump
						If percentmode = 2 Then
							memred = "%    (= " & runner2 & ")"
						End If
						If percentmode = 1 Then
							memred = "%"
						End If
						' Later assignments overwrite memred, so a pi label beats a memory label,
						' which beats any percent label.
						If memread = 1 Then
							memred = "     (mem" & Str(memset) & ")"
						End If
						If pii = 1 Then
							memred = "       (pi)"
						End If
						' Statistics modes apply only with addition (opp = 1). firstnumber holds
						' the running sum of the earlier entries. Entering 2 + 4 + 6 = gives
						' meancount 3 and mean (6+6)/3 = 4. The squares 4+16+36 = 56 give rms =
						' sqrt(56/3), about 4.32.
						If (getmean = 1 Or getmean = 2 Or getmean = 3 Or getmean = 4) And opp = 1 Then
							tapelist(rw - 1) = tapeback
							meancount = meancount + 1
							meanvalue = (firstnumber + Display.Text) / meancount
							firstnumbersquared = firstnumbersquared + (CDbl(Display.Text) ^ 2)
							rms = ((firstnumbersquared / meancount) ^ 0.5)
							If getmean = 1 Then
								processnumber(Str(meanvalue))
								memred = "   (µ = " & stump & ")"
							End If
							If getmean = 4 Then
								processnumber(Str(rms))
								memred = "   (rms = " & stump & ")"
							End If
						End If
						If (getmean = 2 Or getmean = 3) And opp = 1 Then
							' The squared deviations are summed: the current entry's, plus those
							' of the previous meancount-1 tape rows read back with Val. For 2, 4,
							' 6 this is 4+0+4 = 8, so the population variance is 8/3 and the
							' sample variance is 8/2 = 4.
							sumdeviations = ((meanvalue - Display.Text) ^ 2)
							For i = rw - 1 To rw - meancount + 1 Step -1
								sumdeviations = sumdeviations + ((Val(tapelist(i)) - meanvalue) ^ 2)
							Next i
							variance = sumdeviations / (meancount)
							' A single entry gives a sample variance of 0 instead of dividing by
							' zero.
							If meancount > 1 Then
								samplevariance = sumdeviations / (meancount - 1)
							Else : samplevariance = 0
							End If
							stddev = variance ^ 0.5
							samplestddev = samplevariance ^ 0.5
							If getmean = 2 Then
								processnumber(Str(samplevariance))
								memred = "  (s2 = " & stump & ")"
								processnumber(Str(variance))
								samplestats = "   s2(pop.) = " & stump
							End If
							If getmean = 3 Then
								processnumber(Str(samplestddev))
								memred = "  (s = " & stump & ")"
								processnumber(Str(stddev))
								samplestats = "   s(pop.) = " & stump
							End If
						End If
						' Constant mode writes a "K" before the symbol on the tape line only, and
						' operationhold puts the plain operation back. Division is printed as ÷.
						If operation <> "/" Then
							If konstanttrap = 1 Then
								operationhold = operation
								operation = "K" & operation
							End If
							tapelist(rw) = operation & " " & Display.Text & memred
							If konstanttrap = 1 Then
								operation = operationhold
							End If
						ElseIf konstanttrap = 0 Then
							tapelist(rw) = "÷" & "  " & Display.Text & memred
						Else : tapelist(rw) = "K÷" & "  " & Display.Text & memred
						End If
						pii = 0
						memread = 0
						memred = ""
						writeout()
						rw = rw + 1
						scrolopen()
					End If
					
					' ")" performs no arithmetic; the result is just the first operand.
					If operation = "+" Or operation = "-" Or operation = ")" Or operation = "*" Or operation = "/" Or operation = "^" Or operation = "i" Then
						If closepare = 1 Or preprint = 1 Then
							digitcount = parkeddigitcount
						End If
						If digitcount > 0 Then
							' The Real track works in Double. The other track works in Decimal,
							' except that ^ and interest are still computed in Double and then
							' converted.
							If chkcurrency.Text = "Real" Then
								computed = 1
								If operation = "*" Then
									DT = firstnumber * secondnumber
								End If
								If operation = "-" Then
									DT = firstnumber - secondnumber
								End If
								If operation = "+" Then
									DT = firstnumber + secondnumber
								End If
								If operation = "^" Then
									DT = firstnumber ^ secondnumber
								End If
								If operation = "i" Then
									' This gives the compound balance itself, so 1000 at 5% for 2
									' periods gives 1102.5.
									DT = principle * ((1 + (rate / 100)) ^ secondnumber)
								End If
								If operation = ")" Then
									DT = firstnumber
								End If
								If operation = "/" Then
									' Division by zero sets eror = 1. That stops the operator,
									' bracket and tape-recall keys until eror is cleared.
									If secondnumber <> 0 Then
										DT = firstnumber / secondnumber
									Else
										Display.Text = "Error"
										ebox.Visible = False
										eror = 1
										Exit Sub
									End If
								End If
							Else
								computed = 1
								If operation = "*" Then
									answerc = firstnumberc * secondnumberc
								End If
								If operation = "-" Then
									answerc = firstnumberc - secondnumberc
								End If
								If operation = "+" Then
									answerc = firstnumberc + secondnumberc
								End If
								If operation = "^" Then
									answerc = firstnumber ^ secondnumber
								End If
								If operation = "i" Then
									answerc = (principle * ((1 + (rate / 100)) ^ secondnumber))
								End If
								If operation = "/" Then
									If secondnumberc <> 0 Then
										answerc = firstnumberc / secondnumberc
									Else
										Display.Text = "Error"
										ebox.Visible = False
										eror = 1
										Exit Sub
									End If
								End If
								DT = answerc
							End If
						End If
					End If
					' If nothing was computed (for example "=" pressed straight after a number),
					' the displayed value becomes the result.
					If DT = 0 And computed = 0 Then
						DT = Display.Text
					End If
					computed = 0
					If chkcurrency.Text = "Real" Then
						' And binds tighter than Or. With no interest rate, values above a million
						' (below 1e15) and non-zero magnitudes under 0.01 go to formator. Everything
						' else, an interest balance included, is rounded to Decimalplaces.
						If rate = 0 And (DT > 1000000 And DT < 1e+15 Or Math.Abs(DT) > 0 And Math.Abs(DT) < 0.01) Then
							formator()
						Else
							' Decimalplaces must hold an integer. Math.Round on a Double accepts
							' at most 15 digits, which is why fixdecimalplaces caps it at 15.
							savver = Str(System.Math.Round(DT, CInt(Decimalplaces.Text)))
						End If
					Else
						savver = Str(System.Math.Round(answerc, CInt(Decimalplaces.Text)))
					End If
					Display.Text = Str(DT)
					' With an interest rate the display shows the rounded savver. Otherwise it
					' shows the unrounded DT.
					If rate <> 0 Then
						Display.Text = CStr(CDbl(savver))
					End If
					' closepar is 1 when CP_Click calls this to close a bracket. The separator,
					' the total row and the reset are then skipped, so the inner result just stays
					' in the display.
					If closepar = 0 Then
						tapelist(rw) = "   -----------"
						rw = rw + 1
						scrolopen()
						If percentmode = 3 Then
							memred = " %"
						Else
							memred = ""
						End If
						If rate <> 0 Then
							front = "=   $ "
							memred = "   balance."
						Else
							front = "=   "
						End If
						If getmean = 1 Or getmean = 2 Or getmean = 3 Or getmean = 4 Then
							memred = "    (X = " & Str(meancount) & ")"
						End If
						tapelist(rw) = front & savver & memred
						rw = rw + 1
						scrolopen()
						' In statistics modes the display shows the chosen statistic rather than
						' the running sum.
						If getmean = 1 Then
							Display.Text = Str(meanvalue)
						End If
						If getmean = 2 Then
							Display.Text = Str(samplevariance)
						End If
						If getmean = 3 Then
							Display.Text = Str(samplestddev)
						End If
						If getmean = 4 Then
							Display.Text = Str(rms)
						End If
						memred = ""
						front = ""
						If getmean = 2 Or getmean = 3 Then
							tapelist(rw) = samplestats
							writeout()
							rw = rw + 1
							scrolopen()
						End If
						tapelist(rw) = "  "
						writeout()
						rw = rw + 1
						scrolopen()
						listrow = listrow + 3
						
						' In constant mode the operation, rate and percent mode survive. The kept
						' first operand is restored at the end, so the next "=" reapplies them to
						' whatever is displayed.
						If konstanttrap = 0 Then
							finished = 1
							opec = 0
							runningtotal = 0
							runtotal = 0
							operation = ""
							digitcount = 0
							rate = 0
							percentmode = 0
							openforinterest = 0
						End If
						
						firstnumbersquared = 0
					End If
					decimalcount = 0
					meancount = 0
					lockout = 0
					closepare = 0
					blocker = 0
				End If
				' These resets run for both a real equals and a bracket close, so closepar only
				' ever lasts one call.
				closepar = 0
				preprint = 0
				sumdeviations = 0
				meancount = 0
				meanvalue = 0
				equalsign = 1
				expbox()
			End If
			If konstanttrap = 1 Then
				firstnumber = keptfirstnumber
				firstnumberc = keptfirstnumberc
				operationexecute = 1
				closekonstant = 1
			End If
		End If
	End Sub
	''' <summary>
	''' Guards: the open-bracket key is ignored during interest entry and after an error, and the
	''' nesting depth is limited to 20 for the stack arrays. Each level saves the display,
	''' running-total flag, digit count, pending operation and first operand, then clears them so
	''' the inner expression starts fresh.
	''' </summary>
	Private Sub OP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OP.Click
		If operation = "i" Then
			Exit Sub
		End If
		If eror <> 0 Then
			Exit Sub
		End If
		If stackpost >= 20 Then
			Exit Sub
		End If
		If finished = 1 Then
			zero()
			finished = 0
			Display.Text = ""
		End If
		stackpost = stackpost + 1
		tapelist(rw) = operation & spaces & "["
		writeout()
		rw = rw + 1
		scrolopen()
		' An empty display is saved as "0" so it can be converted back to a number when the
		' bracket closes.
		If Display.Text = "" Then
			Display.Text = "0"
		End If
		stack(stackpost) = Display.Text
		stackrt(stackpost) = runningtotal
		stackdigitcount(stackpost) = dcount
		stackop(stackpost) = operation
		stackfirst(stackpost) = firstnumber
		' oppar = 1 means no operator key has run since the bracket opened. operatorkey clears it,
		' and CP_Click chooses its action from it.
		oppar = 1
		Display.Text = 0
		digitcount = 0
		runningtotal = 0
		operation = ""
		Call functionsupport()
	End Sub
	''' <summary>
	''' oppar 0 means an operator was used inside the bracket, so equal_Click evaluates the inner
	''' expression without total rows. oppar 1 means only a number was keyed, and it is just
	''' printed. The saved outer state is then restored, and closepare = 1 stops the next key from
	''' printing the operand again.
	''' </summary>
	Private Sub CP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CP.Click
		If operation = "i" Then
			Exit Sub
		End If
		If eror <> 0 Then
			Exit Sub
		End If
		If stackpost <= 0 Then
			Exit Sub
		End If
		Select Case oppar
			Case 0
				closepar = 1
				equal_Click(equal, New System.EventArgs())
			Case 1
				oppar = 0
				tapelist(rw) = "   " & Display.Text
				writeout()
				rw = rw + 1
				scrolopen()
			Case 2
				oppar = 0
		End Select
		closepare = 1
		digitcount = stackdigitcount(stackpost)
		firstnumber = stack(stackpost)
		firstnumberc = stack(stackpost)
		operation = stackop(stackpost)
		runningtotal = stackrt(stackpost)
		tapelist(rw) = spaces & "]"
		writeout()
		rw = rw + 1
		scrolopen()
		stackpost = stackpost - 1
	End Sub
	
	''' <summary>
	''' CDbl normalises the text, for example "03" to "3", and throws on non-numeric text because
	''' there is no handler here. Values above 15 are clamped to 15.
	''' </summary>
	Private Sub fixdecimalplaces()
		Decimalplaces.Text = CStr(CDbl(Decimalplaces.Text))
		If CDbl(Decimalplaces.Text) > 15 Then
			Decimalplaces.Text = "15"
		End If
	End Sub

	''' <summary>
	''' Shared by the four operator keys, with opp giving 1 to 4 for +, -, * and ÷. It tapes the
	''' entry and folds it into firstnumber/firstnumberc. It then stores the matching operation
	''' symbol for equal_Click and sets runningtotal so later entries are combined rather than
	''' replacing the operand.
	''' </summary>
	Private Sub operatorkey()
		Call fixdecimalplaces()
		response = 0
		response = qualify(Display.Text)
		If response = 0 Then
			Display.Text = "Re-enter."
			operationexecute = 1
			decimalcount = 0
			Exit Sub
		End If
		check100()
		If goeror = 2 Then
			operationexecute = 1
			decimalcount = 0
			Exit Sub
		End If
		If eror <> 0 Then
			Exit Sub
		End If
		oppar = 0
		' After a bracket close or preprint the operand is already on the tape, so only the
		' arithmetic below runs.
		If preprint = 0 And closepare = 0 Then
			If memread = 1 Then
				memred = "     (mem" & Str(memset) & ")"
			End If
			If pii = 1 Then
				memred = "       (pi)"
			End If
			meancount = meancount + 1
			meandata(meancount) = Display.Text
			If (getmean = 1 Or getmean = 2 Or getmean = 3 Or getmean = 4) And opp = 1 Then
				meanvalue = (firstnumber + Display.Text) / meancount
				firstnumbersquared = firstnumbersquared + (CDbl(Display.Text) ^ 2)
				rms = ((firstnumbersquared / meancount) ^ 0.5)
				If getmean = 1 Then
					processnumber(Str(meanvalue))
					memred = "   (µ = " & stump & ")"
				End If
				If getmean = 4 Then
					processnumber(Str(rms))
					memred = "   (rms = " & stump & ")"
				End If
			End If
			If (getmean = 2 Or getmean = 3) And opp = 1 Then
				sumdeviations = ((meanvalue - Display.Text) ^ 2)
				For i = rw - 1 To rw - meancount + 1 Step -1
					sumdeviations = sumdeviations + ((Val(tapelist(i)) - meanvalue) ^ 2)
				Next i
				variance = sumdeviations / (meancount)
				If meancount > 1 Then
					samplevariance = sumdeviations / (meancount - 1)
				Else : samplevariance = 0
				End If
				stddev = variance ^ 0.5
				samplestddev = samplevariance ^ 0.5
				samplestats = ""
				If getmean = 2 Then
					processnumber(Str(samplevariance))
					memred = "  (s2 = " & stump & ")"
					processnumber(Str(variance))
					samplestats = "   s2(pop.) = " & stump
				End If
				If getmean = 3 Then
					processnumber(Str(samplestddev))
					memred = "  (s = " & stump & ")"
					processnumber(Str(stddev))
					samplestats = "   s(pop.) = " & stump
				End If
			End If
			If runningtotal = 0 Then
				If getmean = 1 And opp = 1 Then
					runner2 = Str(CDbl(Display.Text) / meancount)
					processnumber(runner2)
					memred = "   (µ = " & stump & ")"
				End If
				tapelist(rw) = "   " & Display.Text & memred
			Else
				If opp = 1 Then
					opsymbol = "+ "
				End If
				If opp = 2 Then
					opsymbol = "- "
				End If
				If opp = 3 Then
					opsymbol = "* "
				End If
				If opp = 4 Then
					opsymbol = "÷ "
				End If
				tapelist(rw) = opsymbol & Display.Text & memred
				' tapeback holds the previous row without its statistic label. Restoring it leaves
				' the running statistic only on the newest row.
				If (getmean = 1 Or getmean = 2 Or getmean = 3 Or getmean = 4) And opp = 1 Then
					tapelist(rw - 1) = tapeback
					tapeback = ""
				End If
			End If
			pii = 0
			memread = 0
			memred = ""
			writeout()
			rw = rw + 1
			If runningtotal = 0 Then
				tapeback = "   " & Display.Text
			Else
				tapeback = "+ " & Display.Text
			End If
			scrolopen()
		End If
		closepare = 0
		preprint = 0
		' The first entry simply becomes the operand. Its Decimal copy is made only below 1e15 in
		' magnitude, and a failed conversion jumps to errout1.
		If runningtotal = 0 Then
			firstnumber = Display.Text
			On Error GoTo errout1
			
			If Math.Abs(CDbl(Display.Text)) < 1e+15 Then
				firstnumberc = CDec(CDbl(Display.Text))
			Else : firstnumberc = 0
			End If
			On Error GoTo 0
		Else
			If opp = 1 Then
				firstnumber = firstnumber + Display.Text
			End If
			If opp = 2 Then
				firstnumber = firstnumber - Display.Text
			End If
			If opp = 3 Then
				firstnumber = firstnumber * Display.Text
			End If
			If opp = 4 Then
				' A zero divisor is caught on both tracks before dividing, and it sets the same
				' error state as equal_Click.
				If Display.Text = 0 Then
					eror = 1
					Display.Text = "Error"
					ebox.Visible = False
					Exit Sub
				End If
				firstnumber = firstnumber / Display.Text
			End If
			If Math.Abs(firstnumber + Display.Text) <= 1e+15 Then
				If opp = 1 Then
					firstnumberc = firstnumberc + Display.Text
				End If
				If opp = 2 Then
					firstnumberc = firstnumberc - Display.Text
				End If
				If opp = 3 Then
					firstnumberc = firstnumberc * Display.Text
				End If
				If opp = 4 Then
					If Display.Text = 0 Then
						eror = 1
						Display.Text = "Error"
						ebox.Visible = False
						Exit Sub
					End If
					firstnumberc = firstnumberc / Display.Text
				End If
			Else
				firstnumberc = 0
			End If
		End If
		
		If chkcurrency.Text = "Real" Then
			Display.Text = Str(firstnumber)
		Else
			Display.Text = Str(firstnumberc)
		End If
		
		scrolopen()
		runningtotal = 1
		runtotal = runtotal + 1
		blocker = 1
		' dcount keeps the digit count for OP_Click to push if a bracket opens next.
		dcount = digitcount
		Call functionsupport()
		
		openforinterest = 1
		If opp = 1 Then
			operation = "+"
		End If
		If opp = 2 Then
			operation = "-"
		End If
		If opp = 3 Then
			operation = "*"
		End If
		If opp = 4 Then
			operation = "/"
		End If
		expbox()
		Exit Sub
errout1:
		Display.Text = "Error"
		ebox.Visible = False
		eror = 1
		Exit Sub
	End Sub
	''' <summary>
	''' Sets findletter to 1 if letter occurs anywhere in searchtext, else 0. It shares the i,
	''' length and answer fields with findpos.
	''' </summary>
	Private Sub findlett()
		length = Len(searchtext)
		findletter = 0
		answer = 0
		For i = 1 To length
			If (Mid(searchtext, i, 1)) = letter Then
				answer = 1
			End If
			findletter = answer
		Next i
	End Sub
	''' <summary>
	''' The loop keeps overwriting answer, so findposition ends at the last occurrence of letter, or
	''' 0 when it is absent. With "= 1=2" and "=" it gives 4.
	''' </summary>
	Private Sub findpos()
		length = Len(searchtext)
		findposition = 0
		answer = 0
		For i = 1 To length
			If (Mid(searchtext, i, 1)) = letter Then
				answer = i
			End If
			findposition = answer
		Next i
	End Sub

	
	''' <summary>
	''' Copies the selected tape row's number into the display: it drops one leading operator
	''' symbol, removes a "$", and keeps what follows an "=". For example "+ 7" gives "7" and "=
	''' 42" gives "42". digitcount = 1 makes the recalled value count as a keyed operand.
	''' </summary>
	Private Sub papertape_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles papertape.DoubleClick
		If eror <> 0 Then
			Exit Sub
		End If
		callanswer3 = 0
		PTitem = papertape.Text
		PTlength = Len(papertape.Text)
		If VB.Left(PTitem, 1) = "+" Or VB.Left(PTitem, 1) = "-" Or VB.Left(PTitem, 1) = "*" Or VB.Left(PTitem, 1) = "÷" Or VB.Left(PTitem, 1) = "d" Or VB.Left(PTitem, 1) = "q" Or VB.Left(PTitem, 1) = "v" Or VB.Left(PTitem, 1) = "^" Or VB.Left(PTitem, 1) = "i" Then
			PTitem = VB.Right(PTitem, PTlength - 1)
		End If
		
		searchtext = PTitem
		PTlength = Len(searchtext)
		
		callanswer = 0
		letter = "$"
		Call findlett()
		callanswer = findletter
		If callanswer = 1 Then
			callanswer3 = 0
			letter = "$"
			Call findpos()
			callanswer3 = findposition
			lefttext = VB.Left(searchtext, callanswer3 - 1)
			righttext = VB.Right(searchtext, PTlength - callanswer3)
			PTitem = lefttext & righttext
		End If
		
		searchtext = PTitem
		PTlength = Len(searchtext)
		
		callanswer = 0
		letter = "="
		Call findlett()
		callanswer = findletter
		If callanswer = 1 Then
			callanswer3 = 0
			letter = "="
			Call findpos()
			callanswer3 = findposition
		End If
		PTitem = VB.Right(PTitem, PTlength - callanswer3)
		Display.Text = Trim(PTitem)
		digitcount = 1
	End Sub
	Private Sub Scrolltape_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles Scrolltape.Scroll
		Call Scrolltape_Change(eventArgs.NewValue)
	End Sub
	''' <summary>
	''' The entry argument is not read. The test is always on Display.Text, giving 1 when IsNumeric
	''' accepts it and 0 otherwise.
	''' </summary>
	Private Function qualify(ByVal entry As Object) As Object
		If (IsNumeric(Display.Text)) Then
			qualify = 1
		Else : qualify = 0
		End If
	End Function
	Private Sub Calculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim s As String
		' checks to see that the EULA was accepted:
		On Error GoTo errout2
		FileOpen(1, "Acceptance.txt", OpenMode.Input)
		Input(1, s)
		FileClose()
		If s = "I accept the conditions." Then
			EULA1.EULAaccept.Checked = True
			EULA1.EULAdecline.Checked = False
		Else
			EULA1.RichTextBox1.LoadFile("EULA.rtf")
			EULA1.ShowDialog()
		End If
		On Error GoTo 0
		Exit Sub
errout2:
		EULA1.RichTextBox1.LoadFile("EULA.rtf")
		EULA1.ShowDialog()
	End Sub
End Class
