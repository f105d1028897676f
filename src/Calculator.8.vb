' Keeps the calculator form's state across sessions and drives its paper tape and power and
' interest keys. SaveMemory_Click writes memories, mean data, regression data, counters and
' control texts to a text file, and loadLoad_Click reads them back in exactly the same order.
' Operator keys share runningtotal, directed and operation: director finishes a pending operation
' before a new one is recorded. writeout and Scrolltape_Change rebuild the visible tape from
' tapelist, splitting entries longer than 27 characters over two rows, while scrolopen sizes the
' scroll bar to match.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Calculator
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Writes one value per line. Counts (meancount, n1, n2) come before their entries, so loading
	''' knows how many lines to read. Any new field must go in the same position here and in
	''' loadLoad_Click, or every later value is read into the wrong variable.
	''' </summary>
	Sub SaveMemory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveMemory.Click
		On Error GoTo ebror
		' The path is relative, so the file is created in the current working directory.
		FileOpen(1, "papertape calculator data.txt", OpenMode.Output)
		' A failure to open or to write the file reaches ebror, which closes it.
		i = 0
		' Writes memory(0) through memory(9), ten lines in all.
		Do 
			PrintLine(1, memory(i))
			i = i + 1
		Loop While i <= 9
		PrintLine(1, meancount)
		If meancount <> 0 Then
			For i = 1 To meancount
				PrintLine(1, meandata(i))
			Next 
		End If
		PrintLine(1, n1)
		PrintLine(1, n2)
		' Each entry of the first data set takes two lines (X, Y), and each entry of the second
		' set takes three (X1, X2, Y2); zero counts write no entry lines.
		If n1 <> 0 Then
			For i = 1 To n1
				PrintLine(1, Xinput(i))
				PrintLine(1, Yinput(i))
			Next 
		End If
		If n2 <> 0 Then
			For i = 1 To n2
				PrintLine(1, X1input(i))
				PrintLine(1, X2input(i))
				PrintLine(1, Y2input(i))
			Next 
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
		PrintLine(1, opp)
		' An empty operation is written as "z", and loadLoad_Click turns "z" back into an empty
		' string.
		PrintLine(1, IIf(operation = "", "z", operation))
		PrintLine(1, tapeback)
		PrintLine(1, firstnumbersquared)
		PrintLine(1, Display.Text)
		PrintLine(1, trigfunction.Text)
		
		PrintLine(1, Conversion.Text)
		PrintLine(1, constants.Text)
		PrintLine(1, decimalcount)
		
		PrintLine(1, digitcount)
		PrintLine(1, operationexecute)
		' sumdeviations and meancount are written a second time here, and meanvalue again below;
		' the loader reads them again at the matching positions.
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
		FileClose()
		Exit Sub
ebror: 
		FileClose()
		Display.Text = "No C: drive"
		' Setting eror to 1 makes backspace_Click ignore presses until eror is cleared.
		eror = 1
	End Sub
	
	Sub loadLoad_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Loadload.Popup
		' Opening the menu loads the data at once, through the same path as a click.
		loadLoad_Click(eventSender, eventArgs)
	End Sub
	
	Sub loadLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Loadload.Click
		On Error GoTo loaderror
		FileOpen(1, "papertape calculator data.txt", OpenMode.Input)
		i = 0
		Do 
			Input(1, memory(i))
			i = i + 1
		Loop While i <= 9
		' Reading meancount before the loop sets how many mean entries follow; a count of zero
		' skips the loop.
		Input(1, meancount)
		If meancount <> 0 Then
			For i = 1 To meancount
				Input(1, meandata(i))
			Next 
		End If
		Input(1, n1)
		Input(1, n2)
		If n1 <> 0 Then
			For i = 1 To n1
				Input(1, Xinput(i))
				Input(1, Yinput(i))
			Next 
		End If
		If n2 <> 0 Then
			For i = 1 To n2
				Input(1, X1input(i))
				Input(1, X2input(i))
				Input(1, Y2input(i))
			Next 
		End If
		Input(1, a)
		Input(1, b)
		Input(1, a2)
		Input(1, b1)
		Input(1, b2)
		Input(1, m)
		Input(1, Decimalplaces.Text)
		Input(1, firstnumber)
		Input(1, meanvalue)
		Input(1, sumdeviations)
		Input(1, runningtotal)
		
		Input(1, opp)
		Input(1, operation)
		If operation = "z" Then
			operation = ""
		End If
		Input(1, tapeback)
		Input(1, firstnumbersquared)
		Input(1, Display.Text)
		Input(1, trigfunction.Text)
		
		Input(1, Conversion.Text)
		Input(1, constants.Text)
		Input(1, decimalcount)
		Input(1, digitcount)
		
		
		Input(1, operationexecute)
		' These repeat reads replace the values read earlier with the duplicate copies that
		' SaveMemory_Click wrote.
		Input(1, sumdeviations)
		Input(1, meancount)
		
		Input(1, finished)
		Input(1, firstnumberc)
		Input(1, regression.Text)
		Input(1, multipleregression.Text)
		Input(1, secondnumber)
		Input(1, secondnumberc)
		Input(1, answerc)
		Input(1, ebox.Visible)
		Input(1, meanvalue)
		FileClose()
		' The handler is turned off once the file is closed, so later errors here are not reported
		' as "No data.".
		On Error GoTo 0
		' A non-zero count of loaded regression entries sets the matching replay flag.
		If n1 > 0 Then
			replay = 1
		End If
		If n2 > 0 Then
			replay2 = 1
		End If
		Mem.Items.Clear()
		
		' The memory list is rebuilt to show only the slot selected by memset.
		Mem.Items.Add("  " & VB6.Format(memory(memset)))
		Exit Sub
loaderror: 
		FileClose()
		Display.Text = "No data."
		eror = 1
	End Sub
	
	''' <summary>
	''' Called after an operator key: the next digit starts a new number, and the tape scrolls back
	''' to its newest entry (Value 0).
	''' </summary>
	Private Sub functionsupport()
		listrow = listrow + 1
		decimalcount = 0
		digitcount = 0
		operationexecute = 1
		opec = 1
		follower = 1
		Scrolltape.Value = 0
	End Sub
	
	Private Sub backspace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles backspace.Click
		Dim lastcharacter As String
		
		' Does nothing while an error message is showing.
		If eror = 0 Then
			length = Len(Display.Text)
			lastcharacter = VB.Right(Display.Text, 1)
			' Removing the "." or the "E" clears decimalcount, so a decimal point can be typed
			' again.
			If lastcharacter = "." Or lastcharacter = "E" Then
				decimalcount = 0
			End If
			' The length check keeps an empty display from being cut to a negative length.
			If length > 0 Then
				Display.Text = VB.Left(Display.Text, length - 1)
				digitcount = length - 1
			End If
			operationexecute = 0
		End If
	End Sub
	
	''' <summary>
	''' Sets directed = 1 and re-runs the handler for the pending operation, so that handler does
	''' its normal work instead of coming back here. Example: with runningtotal = 1 and operation
	''' "*", pressing + calls times_Click to finish the product, then plus_Click records "+" as the
	''' next operation. Operations such as "i" match no branch and do nothing.
	''' </summary>
	Private Sub director()
		directed = 1
		If operation = "+" Then
			Call plus_Click(plus, New System.EventArgs())
		End If
		If operation = "-" Then
			Call minus_Click(minus, New System.EventArgs())
		End If
		If operation = "*" Then
			Call times_Click(times, New System.EventArgs())
		End If
		If operation = "/" Then
			Call divide_Click(divide, New System.EventArgs())
		End If
		If operation = "^" Then
			Call ythpower_Click(ythpower, New System.EventArgs())
		End If
		If operation = "%" Then
			Call percent_Click(percent, New System.EventArgs())
		End If
	End Sub
	
	Private Sub plus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles plus.Click
		' Interest mode ("i") blocks the key until operation changes.
		If operation = "i" Then
			Exit Sub
		End If
		
		opp = 1
		
		If directed = 0 And runningtotal = 1 Then
			director()
			operation = "+"
			directed = 0
			Exit Sub
		End If
		Call operatorkey()
		
	End Sub
	
	
	Private Sub writeout()
		Dim halfdropped As Integer
		
		' Capping rw at 9950 stops the window from reading past the end of the tape list.
		If rw >= 9950 Then
			rw = 9950
		End If
		papertape.Items.Clear()
		topp = rw - 23
		tapewidth = 27
		overlongsshown = 0
		If topp < 0 Then topp = 0
		' Walk back from the newest entry. Each overlong line needs two rows, so topp moves down
		' to keep the window at 24 rows. halfdropped = 1 means the top entry's first half is dropped.
		For i = rw To topp Step -1
			textlength = Len(tapelist(i))
			If textlength > tapewidth Then
				overlongsshown = overlongsshown + 1
				' Each overlong entry takes one more row, so after the 24-row window is full the
				' top index moves down.
				If rw + overlongsshown > 23 Then
					topp = topp + 1
				End If
			End If
			If i <= topp Then
				halfdropped = 0
				If i < topp Then
					halfdropped = 1
					topp = topp - 1
				End If
				Exit For
			End If
		Next 
		For i = topp To rw
			textlength = Len(tapelist(i))
			If textlength > tapewidth Then
				' When halfdropped is set, the empty branch leaves out the top entry's first half,
				' so only its tail row is shown.
				If i = topp And halfdropped = 1 Then
				Else
					papertape.Items.Add(VB.Left(tapelist(i), tapewidth))
				End If
				spacer = ""
				' The spacer pads the second row so its tail ends at column tapewidth. Example: a
				' 35-character entry shows its first 27 characters, then 19 spaces and the last 8.
				For j = 1 To tapewidth - (textlength - tapewidth)
					spacer = spacer & " "
				Next 
				papertape.Items.Add(spacer & VB.Right(tapelist(i), textlength - tapewidth))
			Else
				papertape.Items.Add(tapelist(i))
			End If
		Next 
	End Sub
	
	Private Sub scrolopen()
		On Error GoTo ebror
		' Counts the newest entry (rw - 1) as overlong unless a scroll has just happened, then
		' clears the flag.
		If scrollused = 0 Then
			textlength = Len(tapelist(rw - 1))
			If textlength > 27 Then
				overlongs = overlongs + 1
			End If
		End If
		scrollused = 0
		' The minimum is the number of rows beyond the 24 shown, made negative. Example: rw = 30
		' with 2 overlong entries gives -8, so the bar runs from -8 to 0, and 0 shows the newest
		' entry.
		Scrolltape.Minimum = -(rw + overlongs - 24)
		Scrolltape.Maximum = 0
		Scrolltape.Value = Scrolltape.Maximum
		On Error GoTo 0
		Exit Sub
ebror: 
		Display.Text = "Error"
		ebox.Visible = False
		eror = 1
	End Sub
	
	Private Sub Scrolltape_Change(ByVal newScrollValue As Integer)
		On Error GoTo ebror
		Dim halfdropped As Short
		Dim newestoverlong As Short
		Dim clamped As Short
		Dim Value As Integer
		Dim newestshown As Integer
		
		Value = Scrolltape.Value
		togle = 0
		halfdropped = 0
		newestoverlong = 0
		clamped = 0
		' Redraw only when the tape is longer than the window. Value is 0 or negative. newestshown is
		' the index of the newest entry shown, counted back from rw - 1 by Value.
		If rw + overlongsshown > 24 Then
			overlongsshown = 0
			tapewidth = 27
			papertape.Items.Clear()
			' Example: rw = 40 and Value = -5 give newestshown = 34 and topp = 11, so entries 11
			' to 34 (24 rows) are considered.
			topp = rw - 1 - 23 + (Value)
			newestshown = rw - 1 + Value
			' clamped records that the window was clamped to the top of the tape.
			If topp < 0 Then
				topp = 0
				clamped = 1
			End If
			For i = newestshown To topp Step -1
				textlength = Len(tapelist(i))
				If textlength > tapewidth Then
					If i = newestshown Then
						newestoverlong = 1
					End If
					overlongsshown = overlongsshown + 1
					' As in writeout, each overlong entry moves the top down one row to keep the
					' window at 24 rows.
					If newestshown + overlongsshown > 23 Then
						topp = topp + 1
					End If
				End If
				If i <= topp Then
					If i < topp Then
						halfdropped = 1
						topp = topp - 1
					End If
					Exit For
				End If
			Next 
			' The minimum is recomputed from the overlong entries in this window instead of all of
			' them.
			Scrolltape.Minimum = -(rw + overlongs - (overlongs - overlongsshown) - 24)
			If topp = 0 And clamped = 1 Then
				togle = 1
			End If
			For i = topp To newestshown
				textlength = Len(tapelist(i))
				If textlength > tapewidth Then
					If i = topp And halfdropped = 1 Then
					Else
						papertape.Items.Add(VB.Left(tapelist(i), tapewidth))
					End If
					spacer = ""
					For j = 1 To tapewidth - (textlength - tapewidth)
						spacer = spacer & " "
					Next 
					papertape.Items.Add(spacer & VB.Right(tapelist(i), textlength - tapewidth))
				Else
					papertape.Items.Add(tapelist(i))
				End If
			Next 
			' When the window is pinned to the top and has spare rows, the first half of the next
			' newer entry fills one more row.
			If togle = 1 And (newestshown - topp + overlongsshown) < 23 Then
				papertape.Items.Add(VB.Left(tapelist(newestshown + 1), tapewidth))
			End If
		End If
		If togle = 1 And newestshown - topp + overlongsshown < 23 Then
			Scrolltape.Minimum = Scrolltape.Minimum - 1
			togle = 0
		End If
		
		On Error GoTo 0
		Exit Sub
ebror: 
		Display.Text = "error."
		
	End Sub
	
	Private Sub Interest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Interest.Click
		' The key works only while openforinterest is 1.
		If openforinterest <> 1 Then
			Exit Sub
		End If
		
		scrll = -1
		Call mean_Click(mean, New System.EventArgs())
		response = 0
		' A result of 0 from qualify rejects the display text; the entry state is reset for fresh
		' input.
		response = qualify(Display.Text)
		
		If response = 0 Then
			Display.Text = "Re-enter."
			operationexecute = 1
			decimalcount = 0
			Exit Sub
		End If
		
		' check100 setting goeror to 2 also aborts without changing the tape.
		check100()
		If goeror = 2 Then
			operationexecute = 1
			decimalcount = 0
			Exit Sub
		End If
		
		If eror <> 0 Then
			Exit Sub
		End If
		
		If chkcurrency.Text = "Real" Then
			ChkCurrency_Click(chkcurrency, New System.EventArgs())
		End If
		' The principal is kept in the decimal form of the first number.
		principle = firstnumberc
		
		If preprint = 0 Then
			If closepare = 0 Then
				If memread = 1 Then
					memred = "     (mem)"
				End If
				If pii = 1 Then
					memred = "       (pi)"
				End If
				If rw > 0 Then
					pplace = rw - 1
				Else
					pplace = 0
				End If
				' Once more than one operand has been entered, the principal label is added to the
				' end of the previous entry; otherwise that entry is relabelled as the principal.
				If runtotal > 1 Then
					tapelist(pplace) = tapelist(pplace) & "   prin. = $" & firstnumber
				Else
					tapelist(pplace) = "$" & tapelist(pplace) & "  principle" & memred
				End If
				pii = 0
				memread = 0
				memred = ""
				Call scrolopen()
			End If
		End If
		
		' The running total is cleared so that plus_Click skips director and goes straight to
		' operatorkey.
		runningtotal = 0
		runtotal = 0
		closepare = 1
		Call plus_Click(plus, New System.EventArgs())
		' The interest rate is read from firstnumber after plus_Click, and operation "i" then
		' blocks the plus and power keys.
		rate = firstnumber
		operation = "i"
		If preprint = 0 Then
			If closepare = 0 Then
				If memread = 1 Then
					memred = "     (mem)"
				End If
				If pii = 1 Then
					memred = "       (pi)"
				End If
				If runningtotal = 0 Then
					tapelist(rw) = Str(rate) & "% interest rate" & memred
				Else
					tapelist(rw) = Str(rate) & "% interest rate" & memred
				End If
				pii = 0
				memread = 0
				memred = ""
				Call writeout()
				rw = rw + 1
				Call scrolopen()
			End If
		End If
	End Sub
	
	Private Sub ythpower_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ythpower.Click
		' fixdecimalplaces runs even when the key is then ignored in interest mode.
		fixdecimalplaces()
		If operation = "i" Then
			Exit Sub
		End If
		
		If scrll <> 0 Then
			scrll = -1
			Call mean_Click(mean, New System.EventArgs())
		End If
		
		' A pending operation other than "^" is finished through director before "^" becomes the
		' next operation.
		If directed = 0 And runningtotal = 1 Then
			director()
			operation = "^"
			directed = 0
			Exit Sub
		End If
		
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
		
		
		If preprint = 0 Then
			If closepare = 0 Then
				If memread = 1 Then
					memred = "     (mem)"
				End If
				If pii = 1 Then
					memred = "       (pi)"
				End If
				' The first operand goes on the tape with a blank prefix and each exponent with "^
				' ".
				If runningtotal = 0 Then
					tapelist(rw) = "   " & Display.Text & memred
				Else
					tapelist(rw) = "^ " & Display.Text & memred
				End If
				pii = 0
				memread = 0
				memred = ""
				Call writeout()
				rw = rw + 1
				Call scrolopen()
			End If
		End If
		closepare = 0
		preprint = 0
		
		
		' The first operand is stored as it is, and each later entry raises the running value to
		' that power. Example: 2 then ^ 10 gives 1024.
		If runningtotal = 0 Then
			firstnumber = CDbl(Display.Text)
			' The decimal copy is kept only while the magnitude is at most 1E+15; larger values
			' store 0 there.
			If System.Math.Abs(CDbl(Display.Text)) <= 1.0E+15 Then
				firstnumberc = CDec(CDbl(Display.Text))
			Else
				firstnumberc = 0
			End If
		Else
			firstnumber = firstnumber ^ CDbl(Display.Text)
			If System.Math.Abs(firstnumber) <= 1.0E+15 Then
				firstnumberc = firstnumberc ^ CDbl(Display.Text)
			Else
				firstnumberc = 0
			End If
			Display.Text = Str(firstnumber)
			Call scrolopen()
		End If
		' Setting runningtotal to 1 makes the next operator key run director, which applies this
		' power.
		runningtotal = 1
		runtotal = runtotal + 1
		' dcount keeps the digit count of the operand just entered, because functionsupport resets
		' digitcount.
		dcount = digitcount
		Call functionsupport()
		operation = "^"
		digitcount = 1
		Call expbox()
	End Sub
End Class
