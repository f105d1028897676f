' Brings calculator values into a chosen number of decimal places and into E notation, for both
' the display and the memory string. processnumber passes a value through dpforrunner, which
' rounds it or cuts its mantissa, then, in two magnitude ranges, through formator's VB6.Format
' pattern, and leaves the result in stump. expbox runs scientificnotation and pointassign to
' rewrite Display.Text in E form, then copies the text after the E into ebox. changememorynumber
' and readmemory_Click scan memory(memset) for its first number, then replace or show it. Results
' pass between methods in shared fields (runnervalue, savver, stump, textlength, findletter,
' findposition), so each must be read right after the call that sets it.
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Calculator
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Plain numbers are rounded with Math.Round to Decimalplaces. E-form text keeps only
	''' Decimalplaces mantissa digits, cut off and not rounded. The result goes to runnervalue.
	''' </summary>
	Private Sub dpforrunner(ByVal displaytext) 'displaytext = answer (a string)  'runnervalue = the returned value
		'This sub will account for where there is a zero which needs to be taken account of within the # of Dps
		Dim leftside As String
		Dim rightside As String
		Dim position As Short
		Dim pointpos As Short
		Dim totallength As Short
		position = 0
		pointpos = 0
		leftside = ""
		rightside = ""
		callanswer = 0
		' findlett and findpos take no arguments, so the text and the letter go in through
		' searchtext and letter, and the answer comes back in findletter or findposition.
		searchtext = displaytext
		letter = "E"
		findlett()
		callanswer = findletter
		If callanswer = 0 Then
			runnervalue = System.Math.Round(CDbl(displaytext), CInt(Decimalplaces.Text))
			Exit Sub
		End If
		totallength = Len(displaytext)
		position = 0
		letter = "E"
		findpos()
		position = findposition
		' rightside is the E and everything after it.
		rightside = Microsoft.VisualBasic.Right(displaytext, totallength - position + 1)
		pointpos = 0
		letter = "."
		findpos()
		pointpos = findposition
		leftside = Microsoft.VisualBasic.Left(displaytext, pointpos)
		' position - pointpos - 1 counts the mantissa digits between the point and the E. When
		' there are fewer than requested, the text is kept unpadded.
		If position - pointpos - 1 < Val(Decimalplaces.Text) Then
			runnervalue = displaytext
			Exit Sub
		Else
			' Example: "1.23456E+20" with 2 places has E at 8 and the point at 2, and it becomes
			' "1." & "23" & "E+20" = "1.23E+20".
			runnervalue = leftside & Mid(displaytext, pointpos + 1, Val(Decimalplaces.Text)) & rightside
		End If
	End Sub
	''' <summary>
	''' Str puts a leading space before non-negative numbers, so 2 places gives " 2". With
	''' "0.00E-00", DT 1234567 formats as "1.23E06", because E- shows a sign only for negative
	''' exponents. A value above 15 or with a fraction matches no branch, and savver keeps its
	''' earlier value.
	''' </summary>
	Public Sub formator() 'A's called 'callanswer'
		fixdecimalplaces()
		Dim callanswerdpchar As String
		callanswerdpchar = Str(CDbl(Decimalplaces.Text))
		If callanswerdpchar = " 0" Then
			savver = VB6.Format(DT, "0E-00")
		ElseIf callanswerdpchar = " 1" Then
			savver = VB6.Format(DT, "0.0E-00")
		ElseIf callanswerdpchar = " 2" Then
			savver = VB6.Format(DT, "0.00E-00")
		ElseIf callanswerdpchar = " 3" Then
			savver = VB6.Format(DT, "0.000E-00")
		ElseIf callanswerdpchar = " 4" Then
			savver = VB6.Format(DT, "0.0000E-00")
		ElseIf callanswerdpchar = " 5" Then
			savver = VB6.Format(DT, "0.00000E-00")
		ElseIf callanswerdpchar = " 6" Then
			savver = VB6.Format(DT, "0.000000E-00")
		ElseIf callanswerdpchar = " 7" Then
			savver = VB6.Format(DT, "0.0000000E-00")
		ElseIf callanswerdpchar = " 8" Then
			savver = VB6.Format(DT, "0.00000000E-00")
		ElseIf callanswerdpchar = " 9" Then
			savver = VB6.Format(DT, "0.000000000E-00")
		ElseIf callanswerdpchar = " 10" Then
			savver = VB6.Format(DT, "0.0000000000E-00")
		ElseIf callanswerdpchar = " 11" Then
			savver = VB6.Format(DT, "0.00000000000E-00")
		ElseIf callanswerdpchar = " 12" Then
			savver = VB6.Format(DT, "0.000000000000E-00")
		ElseIf callanswerdpchar = " 13" Then
			savver = VB6.Format(DT, "0.0000000000000E-00")
		ElseIf callanswerdpchar = " 14" Then
			savver = VB6.Format(DT, "0.00000000000000E-00")
		ElseIf callanswerdpchar = " 15" Then
			savver = VB6.Format(DT, "0.000000000000000E-00")
		End If
	End Sub
	''' <summary>
	''' Uses the same rounding and mantissa cut as dpforrunner, but reads Display.Text directly. The
	''' result goes to runnervalue.
	''' </summary>
	Public Sub remzero() 'returns runnervalue
		Dim position As Short
		Dim rightside As Integer
		Dim totallength As Short
		Dim pointpos As Short
		Dim leftside As String
		Dim rightside2 As String
		leftside = ""
		rightside2 = ""
		pointpos = 0
		position = 0
		callanswer = 0
		searchtext = Display.Text
		letter = "E"
		findlett()
		callanswer = findletter
		If callanswer = 0 Then
			runnervalue = System.Math.Round(CDbl(Display.Text), CInt(Decimalplaces.Text))
			Exit Sub
		Else
			totallength = Len(Display.Text)
			position = 0
			letter = "E"
			findpos()
			position = findposition
			rightside = Val(Microsoft.VisualBasic.Right(Display.Text, totallength - position - 1))
			' rightside2 starts at the E, so the exponent and its sign are kept whole when the
			' mantissa is cut.
			rightside2 = Microsoft.VisualBasic.Right(Display.Text, totallength - position + 1)
			pointpos = 0
			letter = "."
			findpos()
			pointpos = findposition
			leftside = Microsoft.VisualBasic.Left(Display.Text, pointpos)
			If position - pointpos - 1 < Val(Decimalplaces.Text) Then
				runnervalue = Display.Text
				Exit Sub
			Else
				runnervalue = leftside & Mid(Display.Text, pointpos + 1, Val(Decimalplaces.Text)) & rightside2
				Exit Sub
			End If
		End If
	End Sub
	''' <summary>
	''' goeror is reset on each call and set to 2 when the magnitude reaches 1E+100. The error path
	''' hides ebox and sets eror to 1 instead.
	''' </summary>
	Private Sub check100()
		On Error GoTo errortrap
		goeror = 0
		If System.Math.Abs(Val(Display.Text)) >= 1.0E+100 Then
			Display.Text = "Re-enter."
			goeror = 2
			Exit Sub
		End If
		On Error GoTo 0
		Exit Sub
errortrap: 
		Display.Text = "Error"
		ebox.Visible = False
		eror = 1
	End Sub
	Private Sub expbox()
		' Decimalplaces.Text is compared numerically here. With 2 places the display and ebox are
		' left untouched.
		If Decimalplaces.Text = 2 Then
			Exit Sub
		End If
		ebox.Visible = False
		scientificnotation(Display.Text)
		searchtext = Display.Text
		Dim length As Integer
		' length is measured after scientificnotation, so it counts the rewritten text. For
		' "1.234567E6", length is 10 and E is at 9, so ebox gets "6".
		length = Len(Display.Text)
		letter = "E"
		findlett()
		callanswer = findletter
		If callanswer = 1 Then
			ebox.Visible = True
		End If
		callanswer2 = 0
		letter = "E"
		findpos()
		callanswer2 = findposition
		ebox.Text = Microsoft.VisualBasic.Right(Display.Text, length - callanswer2)
	End Sub
	Private Sub scientificnotation(ByVal displaytext)
		' Magnitudes up to 999999, and text that already holds an E, are left alone. Text with a
		' point is rewritten only while equalsign is 1, and that flag is then cleared.
		If System.Math.Abs(CDbl(displaytext)) <= 999999 Then Exit Sub
		' pointassign cuts Display.Text by textlength, so it must hold the current length.
		textlength = Len(displaytext)
		Dim answer As Integer
		Dim answer2 As Integer
		searchtext = displaytext
		letter = "E"
		findlett()
		answer = findletter
		If answer = 1 Then
			Exit Sub
		End If
		letter = "."
		answer2 = 0
		findlett()
		answer2 = findletter
		Select Case answer2
			Case 0
				pointassign(answer2)
				Exit Sub
			Case 1
				If equalsign = 1 Then
					pointassign(answer2)
					equalsign = 0
				End If
				Exit Sub
			Case Else
		End Select
	End Sub
	''' <summary>
	''' Example: "1234567" gives "1.234567E6", "-1234567" gives "-1.234567E6", and "1234567.89"
	''' gives "1.23456789E6".
	''' </summary>
	Private Sub pointassign(ByVal pointanswer) 'be changed to val(point...)
		Dim position As Integer
		Dim Surplus As String
		position = textlength
		' A leading space, as Str leaves on positive numbers, is dropped, and textlength and
		' position shrink to match.
		If Microsoft.VisualBasic.Left(Display.Text, 1) = " " Then
			Display.Text = Microsoft.VisualBasic.Right(Display.Text, textlength - 1)
			textlength = textlength - 1
			position = position - 1
		End If
		If pointanswer = 1 Then
			callanswer2 = 0
			searchtext = Display.Text
			letter = "."
			findpos()
			position = findposition
			' The point is cut out. After the decrements, position counts the characters before
			' the point, sign included.
			Display.Text = Microsoft.VisualBasic.Left(Display.Text, position - 1) & Microsoft.VisualBasic.Right(Display.Text, textlength - position)
			textlength = textlength - 1
			position = position - 1
		End If
		Dim correctedlength As String
		Dim correctedlength2 As Integer
		Dim linethrees As String
		Dim piece1 As String
		Dim AddThis As Integer
		' AddThis is how many leading characters stay in front of the new point: the first digit,
		' plus a sign if there is one.
		If Microsoft.VisualBasic.Left(Display.Text, 1) = "-" Or Microsoft.VisualBasic.Left(Display.Text, 1) = "+" Then
			AddThis = 2
		Else
			AddThis = 1
		End If
		' The exponent is the number of digits after the first one, for example 7 - 1 = 6 for
		' "1234567".
		correctedlength = Str(position - AddThis)
		If Microsoft.VisualBasic.Left(correctedlength, 1) = " " Then
			correctedlength2 = Len(correctedlength)
			linethrees = Microsoft.VisualBasic.Right(correctedlength, correctedlength2 - 1)
		Else
			linethrees = correctedlength
		End If
		piece1 = Microsoft.VisualBasic.Left(Display.Text, AddThis)
		Surplus = Microsoft.VisualBasic.Right(Display.Text, textlength - AddThis)
		Display.Text = piece1 & "." & Surplus & "E" & linethrees
	End Sub
	Private Sub ebox_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ebox.TextChanged
	End Sub
	''' <summary>
	''' Finds the first number in memory(memset): finalpos is its first character and secondnonum
	''' its last. It then replaces that number with the number plus or minus the display, formatted
	''' by processnumber.
	''' </summary>
	Private Sub changememorynumber(ByVal addorsub)
		Dim finalpos As Integer
		Dim secondnonum As Integer
		Dim lenof As Integer
		Dim lenoftext As Integer
		Dim Lastnumber As Integer
		lenof = Len(memory(memset))
		lenoftext = Len(Display.Text)
		Lastnumber = 0
		Dim checkpoint As Integer
		checkpoint = 0
		Dim pnt As String
		Dim passitover As Double
		For i = 1 To lenof
			If Lastnumber = 1 Then
				' Once a number has started, digits, a point, E and signs extend it. A second
				' point or any other character ends it at i - 1.
				If IsNumeric(Mid(memory(memset), i, 1)) = True Or Mid(memory(memset), i, 1) = "." Or Mid(memory(memset), i, 1) = "E" Or Mid(memory(memset), i, 1) = "+" Or Mid(memory(memset), i, 1) = "-" Then
					If Mid(memory(memset), i, 1) = "." Then
						If checkpoint = 0 Then
							checkpoint = 1
						Else
							secondnonum = i - 1
							Lastnumber = 2
						End If
					End If
				Else
					secondnonum = i - 1
					Lastnumber = 2
				End If
			End If
			If Lastnumber = 0 Then
				If IsNumeric(Mid(memory(memset), i, 1)) = True Then
					finalpos = i
					Lastnumber = 1
				End If
			End If
		Next 
		' With no number in memory, "add" appends the display text after a space and "sub" puts it,
		' negated, in front.
		If Lastnumber = 0 Then
			If addorsub = "add" Then
				memory(memset) = memory(memset) & " " & Trim(Display.Text)
			End If
			If addorsub = "sub" Then
				Call processnumber(Str(-CDbl(Display.Text)))
				memory(memset) = stump & " " & memory(memset)
			End If
		Else
			If Lastnumber = 1 Then
				secondnonum = lenof
				Lastnumber = 2
			End If
			' A trailing E or sign is dropped, so text such as "5-" yields just "5".
			If Mid(memory(memset), secondnonum, 1) = "E" Or Mid(memory(memset), secondnonum, 1) = "+" Or Mid(memory(memset), secondnonum, 1) = "-" Then
				secondnonum = secondnonum - 1
			End If
			Dim checkpnt As Integer
			checkpnt = 0
			If finalpos > 1 Then
				' A point or sign just before the first digit joins the number. A point does not
				' join when the number already holds one; in that case finalpos is left where it
				' was.
				If Mid(memory(memset), finalpos - 1, 1) = "." Or Mid(memory(memset), finalpos - 1, 1) = "+" Or Mid(memory(memset), finalpos - 1, 1) = "-" Then
					If checkpoint = 1 And Mid(memory(memset), finalpos - 1, 1) = "." Then
						finalpos = finalpos + 1
						checkpoint = 0
					End If
					finalpos = finalpos - 1
					checkpnt = 1
				End If
			End If
			' After a leading point joins, one more sign before it may join too, so "-.5" is taken
			' whole.
			If finalpos > 1 And checkpnt = 1 Then
				If Mid(memory(memset), finalpos - 1, 1) = "+" Or Mid(memory(memset), finalpos - 1, 1) = "-" Then
					finalpos = finalpos - 1
					checkpnt = 0
				End If
			End If
			If Lastnumber = 2 Then
				If addorsub = "sub" Then
					passitover = Val(Mid(memory(memset), finalpos, secondnonum - finalpos + 1)) - CDbl(Display.Text)
				End If
				If addorsub = "add" Then
					passitover = Val(Mid(memory(memset), finalpos, secondnonum - finalpos + 1)) + CDbl(Display.Text)
				End If
				pnt = Trim(Str(passitover))
				Call processnumber(pnt)
				' Example: "total 12.5 kg" plus display 2.5 gives finalpos 7 and secondnonum 10,
				' and the memory becomes "total " & "15" & " kg".
				memory(memset) = Microsoft.VisualBasic.Left(memory(memset), finalpos - 1) & stump & Microsoft.VisualBasic.Right(memory(memset), lenof - secondnonum)
			End If
		End If
	End Sub
	''' <summary>
	''' Uses the same scan as changememorynumber to show the first number in memory(memset). Memory
	''' text with no digit is shown whole.
	''' </summary>
	Private Sub readmemory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles readmemory.Click
		Dim finalpos As Integer
		Dim secondnonum As Integer
		Dim lenof As Integer
		Dim Lastnumber As Integer
		On Error GoTo errortrap
		' While eror is nonzero, the click does nothing.
		If eror = 0 Then
			Dim effect As String
			effect = ""
			lenof = Len(memory(memset))
			Lastnumber = 0
			Dim checkpoint As Integer
			checkpoint = 0
			For i = 1 To lenof
				If Lastnumber = 0 Then
					If IsNumeric(Mid(memory(memset), i, 1)) = True Then
						finalpos = i
						Lastnumber = 1
					End If
				End If
				If Lastnumber = 1 Then
					If IsNumeric(Mid(memory(memset), i, 1)) = True Or Mid(memory(memset), i, 1) = "." Or Mid(memory(memset), i, 1) = "E" Or Mid(memory(memset), i, 1) = "+" Or Mid(memory(memset), i, 1) = "-" Then
						If Mid(memory(memset), i, 1) = "." Then
							If checkpoint = 0 Then
								checkpoint = 1
							Else
								secondnonum = i - 1
								Lastnumber = 2
							End If
						End If
					Else
						secondnonum = i - 1
						Lastnumber = 2
					End If
				End If
			Next 
			If Lastnumber = 0 Then
				Display.Text = Trim(memory(memset))
				Exit Sub
			End If
			If Lastnumber = 1 Then
				secondnonum = lenof
				Lastnumber = 2
			End If
			' The trailing cut and the leading point and sign rules are the same as in
			' changememorynumber.
			If Mid(memory(memset), secondnonum, 1) = "E" Or Mid(memory(memset), secondnonum, 1) = "+" Or Mid(memory(memset), secondnonum, 1) = "-" Then
				secondnonum = secondnonum - 1
			End If
			Dim checkpnt As Integer
			checkpnt = 0
			If finalpos > 1 Then
				If Mid(memory(memset), finalpos - 1, 1) = "." Or Mid(memory(memset), finalpos - 1, 1) = "+" Or Mid(memory(memset), finalpos - 1, 1) = "-" Then
					If checkpoint = 1 And Mid(memory(memset), finalpos - 1, 1) = "." Then
						finalpos = finalpos + 1
						checkpoint = 0
					End If
					finalpos = finalpos - 1
					checkpnt = 1
				End If
			End If
			If finalpos > 1 And checkpnt = 1 Then
				If Mid(memory(memset), finalpos - 1, 1) = "+" Or Mid(memory(memset), finalpos - 1, 1) = "-" Then
					finalpos = finalpos - 1
					checkpnt = 0
				End If
			End If
			effect = ""
			If Lastnumber = 2 Then
				effect = Mid(memory(memset), finalpos, secondnonum - finalpos + 1)
			End If
			If effect <> "" Then
				Display.Text = effect
			End If
			' expbox goes through CDbl in scientificnotation, so it runs only on numeric text.
			If IsNumeric(Display.Text) Then
				expbox()
			End If
			' The flags are set only when memory held a digit. The whole-text path above returns
			' before reaching them.
			digitcount = 1
			memread = 1
			memred = ""
		End If
		Exit Sub
errortrap: 
		Display.Text = "Error"
		ebox.Visible = False
		eror = 1
	End Sub
	''' <summary>
	''' Example: "1234567" with 2 places rounds to 1234567, falls in the first range, and stump
	''' becomes "1.23E06". Smaller values keep the rounded runnervalue.
	''' </summary>
	Private Sub processnumber(ByVal number)
		dpforrunner(number)
		DT = runnervalue
		' And binds tighter than Or, so the test is 1E6 to 1E15, or a nonzero magnitude below
		' 0.01. Negative values of -1E6 or less do not meet the first range.
		If DT >= 1000000 And DT < 1.0E+15 Or System.Math.Abs(DT) > 0 And System.Math.Abs(DT) < 0.01 Then
			formator()
			stump = savver
		Else
			stump = runnervalue
		End If
	End Sub
End Class
