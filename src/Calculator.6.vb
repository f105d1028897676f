' Handles two keys of the calculator form: one applies the function named by the trigfunction
' caption and the other applies the conversion named by the Conversion caption, each to the number
' in Display. Both follow the same path. They check the display with qualify and check100, stop if
' an earlier error flag is set, keep the input in runner, compute into Display.Text, format the
' result into runner2, then add a line to tapelist, write it out and reset the entry state.
' Inverse trig and inverse hyperbolic values come from power series, summed until a new term no
' longer changes the Double total. The two handlers share form fields such as store, i, runner,
' runner2 and degree.
Option Strict Off
Option Explicit On
Partial Friend Class Calculator
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Each early exit leaves the tape untouched. The normal path ends by writing one tape line and
	''' clearing operationexecute, decimalcount, digitcount, degree, runner and runner2.
	''' </summary>
	Private Sub trigfunction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles trigfunction.Click
		
		Call fixdecimalplaces()
		
		response = 0
		' The display text is checked here before any CDbl call below reads it.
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
		
		' A nonzero eror, such as one set by a refused argument further down, clears the pending
		' tape pieces and returns without computing.
		If eror <> 0 Then
			operationexecute = 1
			decimalcount = 0
			digitcount = 1
			degree = ""
			runner = ""
			runner2 = ""
			Call expbox()
			Exit Sub
		End If
		
		' runner keeps the input as typed, so the tape shows the argument rather than the result.
		runner = Display.Text
		
		'convert to radians if trig deg
		If (trigfunction.Text = "cos" Or trigfunction.Text = "sin" Or trigfunction.Text = "tan" Or trigfunction.Text = "cot" Or trigfunction.Text = "sec" Or trigfunction.Text = "csc") Then
			' Only the six forward functions take degrees, so 30 becomes about 0.5236 radians
			' here, and degree adds ° to the input on the tape.
			Display.Text = CDbl(Display.Text) * 3.1415926536 / 180
			degree = "°"
		End If
		
		'calculate answer
		Select Case trigfunction.Text
			Case "cos"
				Display.Text = Math.Cos(CDbl(Display.Text))
			Case "sin"
				Display.Text = Math.Sin(CDbl(Display.Text))
			Case "tan"
				Display.Text = Math.Tan(CDbl(Display.Text))
			Case "cos-1"
				' The series u + (1/2)u^3/3 + (3/8)u^5/5 + ... gives arcsin u in radians. The
				' inner loop builds each coefficient by walking j down from i-1, dividing by even
				' j and multiplying by odd j, so i = 5 gives 1/4*3/2*1 = 3/8. v = 2 lets the first
				' test pass for any |u| < 1.
				If (CDbl(Display.Text) ^ 2 < 1) Then
					u = CDbl(Display.Text)
					triganswer = u
					i = 3
					v = 2
					Do While v <> triganswer
						v = triganswer
						nxtvariable = 1
						j = i - 1
						Do While j >= 1
							If j / 2 = Int(j / 2) Then
								nxtvariable = nxtvariable / j
							Else
								nxtvariable = nxtvariable * j
							End If
							j = j - 1
						Loop 
						triganswer = triganswer + nxtvariable * ((u ^ i) / i)
						i = i + 2
					Loop 
					Display.Text = Str(triganswer)
					' Arccos is taken as 90° minus arcsin, so u = 0.5 gives an arcsin of about 30
					' and a display of about 60. degback routes the result to degree formatting.
					Display.Text = 90 - CDbl(Display.Text) * 180 / 3.1415926536 'use value to find 90-value and then convert to degs
					degback = 1
				Else
					Display.Text = "value^2 > 1"
					eror = 1
					Exit Sub
				End If
			Case "sin-1"
				' This uses the same arcsin series as cos-1, kept as the angle in degrees.
				If (CDbl(Display.Text) ^ 2 < 1) Then
					u = CDbl(Display.Text)
					triganswer = u
					i = 3
					v = 2
					Do While v <> triganswer
						v = triganswer
						nxtvariable = 1
						j = i - 1
						Do While j >= 1
							If j / 2 = Int(j / 2) Then
								nxtvariable = nxtvariable / j
							Else
								nxtvariable = nxtvariable * j
							End If
							j = j - 1
						Loop 
						triganswer = triganswer + nxtvariable * ((u ^ i) / i)
						i = i + 2
					Loop 
					Display.Text = Str(triganswer)
					Display.Text = CDbl(Display.Text) * 180 / 3.1415926536
					degback = 1
				Else
					Display.Text = "value^2 > 1"
					eror = 1
					Exit Sub
				End If
			Case "tan-1"
				' At |u| exactly 1 this reports an error. Below 1 it sums u - u^3/3 + u^5/5 - ...,
				' and because k starts even, the first added term is negative.
				If (CDbl(Display.Text) ^ 2 = 1) Then
					Display.Text = "value^2 = 1"
					eror = 1
					Exit Sub
				ElseIf (CDbl(Display.Text) ^ 2 < 1) Then 
					u = CDbl(Display.Text)
					triganswer = u
					i = 3
					k = 2
					v = 2
					Do While v <> triganswer
						v = triganswer
						nxtvariable = 1
						If k / 2 = Int(k / 2) Then
							nxtvariable = -1 * nxtvariable
						End If
						triganswer = triganswer + (nxtvariable * (u ^ i)) / i
						i = i + 2
						k = k + 1
					Loop 
					Display.Text = Str(triganswer)
					Display.Text = CDbl(Display.Text) * 180 / 3.1415926536
					degback = 1
				Else
					' Above the unit range the sum starts at pi/2 with the sign of u and adds
					' alternating 1/(i*u^i) terms, first negative: pi/2 - 1/u + 1/(3u^3) - ...
					u = CDbl(Display.Text)
					triganswer = Math.Sign(u) * 1.5707963268
					i = 1
					k = 2
					v = 0.5
					' The terms shrink as 1/u^i, so u = 2 runs 1.5708 - 0.5 + 0.0417 - ... toward
					' about 1.107 radians, or 63.43°.
					Do While v <> triganswer
						v = triganswer
						nxtvariable = 1
						If k / 2 = Int(k / 2) Then
							nxtvariable = -1 * nxtvariable
						End If
						triganswer = triganswer + nxtvariable * (1 / (i * u ^ i))
						i = i + 2
						k = k + 1
					Loop 
					Display.Text = Str(triganswer)
					Display.Text = CDbl(Display.Text) * 180 / 3.1415926536
					degback = 1
				End If
			Case "sec"
				Display.Text = (Math.Cos(CDbl(Display.Text))) ^ -1
			Case "csc"
				Display.Text = (Math.Sin(CDbl(Display.Text))) ^ -1
			Case "cot"
				Display.Text = (Math.Tan(CDbl(Display.Text))) ^ -1
			Case "cosh"
				Display.Text = (Math.Exp(CDbl(Display.Text)) + Math.Exp(-1 * CDbl(Display.Text))) / 2
			Case "sinh"
				Display.Text = (Math.Exp(CDbl(Display.Text)) - Math.Exp(-1 * CDbl(Display.Text))) / 2
			Case "tanh"
				Display.Text = (Math.Exp(CDbl(Display.Text)) - Math.Exp(-1 * CDbl(Display.Text))) / (Math.Exp(CDbl(Display.Text)) + Math.Exp(-1 * CDbl(Display.Text)))
			Case "csh-1"
				' Only u > 1 is accepted, so u = 1 also gets the error text. The sum ln(2u) -
				' (1/2)/(2u^2) - (3/8)/(4u^4) - ... subtracts every term, with coefficients built
				' like the arcsin ones but with j starting at i.
				If (CDbl(Display.Text) > 1) Then
					u = CDbl(Display.Text)
					triganswer = Math.Log(2 * (u))
					i = 2
					' Because u > 1, ln(2u) exceeds ln 2, so the sentinel 0.5 always differs
					' from the first sum.
					v = 0.5
					Do While v <> triganswer
						v = triganswer
						nxtvariable = 1
						j = i
						Do While j >= 1
							If j / 2 = Int(j / 2) Then
								nxtvariable = nxtvariable / j
							Else
								nxtvariable = nxtvariable * j
							End If
							j = j - 1
						Loop 
						triganswer = triganswer - (nxtvariable * (1 / (i * u ^ i)))
						i = i + 2
					Loop 
					Display.Text = Str(triganswer)
				Else
					Display.Text = "value^2 < 1"
					eror = 1
					Exit Sub
				End If
				
			Case "snh-1"
				' |u| = 1 is refused. Below 1 the series u - (1/2)u^3/3 + (3/8)u^5/5 - ...
				' alternates because k starts even.
				If (CDbl(Display.Text) ^ 2 = 1) Then
					Display.Text = "value^2 = 1"
					eror = 1
					Exit Sub
				ElseIf (CDbl(Display.Text) ^ 2 < 1) Then 
					u = CDbl(Display.Text)
					triganswer = u
					i = 3
					k = 2
					v = 2
					Do While v <> triganswer
						v = triganswer
						nxtvariable = 1
						j = i - 1
						Do While j >= 1
							If j / 2 = Int(j / 2) Then
								nxtvariable = nxtvariable / j
							Else
								nxtvariable = nxtvariable * j
							End If
							j = j - 1
						Loop 
						If k / 2 = Int(k / 2) Then
							nxtvariable = -1 * nxtvariable
						End If
						triganswer = triganswer + (nxtvariable * (u ^ i)) / i
						i = i + 2
						k = k + 1
					Loop 
					Display.Text = Str(triganswer)
				Else
					u = CDbl(Display.Text)
					triganswer = Math.Log(2 * Math.Abs(u))
					i = 2
					' k = 3 leaves the first term positive, giving ln(2|u|) + (1/2)/(2u^2) -
					' (3/8)/(4u^4) + ..., which takes the sign of u below.
					k = 3
					v = 0.5
					Do While v <> triganswer
						v = triganswer
						nxtvariable = 1
						j = i
						Do While j >= 1
							If j / 2 = Int(j / 2) Then
								nxtvariable = nxtvariable / j
							Else
								nxtvariable = nxtvariable * j
							End If
							j = j - 1
						Loop 
						If k / 2 = Int(k / 2) Then
							nxtvariable = -1 * nxtvariable
						End If
						triganswer = triganswer + nxtvariable * (1 / (i * u ^ i))
						i = i + 2
						k = k + 1
					Loop 
					Display.Text = Str(Math.Sign(u) * triganswer)
				End If
			Case "tnh-1"
				' For |u| < 1 this sums u + u^3/3 + u^5/5 + ..., so u = 0.5 approaches about
				' 0.5493.
				If (CDbl(Display.Text) ^ 2 < 1) Then
					triganswer = 0
					u = CDbl(Display.Text)
					i = 1
					v = 2
					Do While v <> triganswer
						v = triganswer
						triganswer = triganswer + (u ^ i) / i
						i = i + 2
					Loop 
					Display.Text = Str(triganswer)
				Else
					Display.Text = "value^2 > 1"
					eror = 1
					Exit Sub
				End If
		End Select
		
		
		
		' degback marks inverse trig results, which are in degrees. They are formatted by
		' dpforrunner and given a ° suffix, and formator is used for values between 100000 and
		' 1E15 or with a nonzero magnitude below 0.001. Other results go through processnumber.
		' degback is reset so the next call starts at 0.
		If degback = 0 Then
			Call processnumber(Display.Text)
			runner2 = stump
		Else
			Call dpforrunner(Display.Text)
			DT = CDbl(runnervalue)
			
			If (DT > 100000 And DT < 1.0E+15) Or (Math.Abs(DT) > 0 And Math.Abs(DT) < 0.001) Then
				Call formator()
				runner2 = savver & "°"
			Else
				runner2 = runnervalue & "°"
			End If
			degback = 0
		End If
		
		' A nonzero rgon drops the tape line but still resets the entry state.
		If rgon <> 0 Then
			operationexecute = 1
			decimalcount = 0
			digitcount = 1
			degree = ""
			runner = ""
			runner2 = ""
			Call expbox()
			Exit Sub
		End If
		
		' konstanttrap adds a leading K. The line holds the operation text, the caption, the input
		' with its degree mark, and runner2 in parentheses.
		If konstanttrap = 0 Then
			tapelist(rw) = operation & trigfunction.Text & " " & runner & degree & "   (= " & runner2 & ")"
		Else
			tapelist(rw) = "K" & operation & trigfunction.Text & " " & runner & degree & "   (= " & runner2 & ")"
		End If
		
		' This restores a caption that was blanked to keep it off the tape line. store is shared
		' with Conversion_Click and is cleared every time.
		If store <> "" Then trigfunction.Text = store
		store = ""
		
		
		Call writeout()
		' rw is advanced only after writeout, so the next line fills the following tapelist slot.
		rw = rw + 1
		Call scrolopen()
		preprint = 1
		
		operationexecute = 1
		decimalcount = 0
		digitcount = 1
		degree = ""
		runner = ""
		runner2 = ""
		
		Call expbox()
		
	End Sub
	
	''' <summary>
	''' This follows the same checks, tape line and reset as trigfunction_Click. The temperature and
	''' dms keys also move their caption into store while the tape line is built.
	''' </summary>
	Private Sub Conversion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Conversion.Click
		Dim factorial As Double
		
		Call fixdecimalplaces()
		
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
			operationexecute = 1
			decimalcount = 0
			degree = ""
			runner = ""
			runner2 = ""
			digitcount = 1
			Call expbox()
			Exit Sub
		End If
		
		
		
		runner = Display.Text
		
		Select Case Conversion.Text
			Case "log"
				' The base-10 log is computed as ln x / ln 10, so 100 gives 2.
				Display.Text = Math.Log(CDbl(Display.Text)) / Math.Log(10)
			Case "ln"
				Display.Text = Math.Log(CDbl(Display.Text))
			Case "10^"
				Display.Text = 10 ^ CDbl(Display.Text)
			Case "e^"
				Display.Text = 2.71828182845905 ^ CDbl(Display.Text)
			Case "°F>C"
				' This takes 5/9 of (x - 32), so 212 gives 100. degree labels the input as °F on
				' the tape, and the °C suffix is added to the result further down.
				Display.Text = 0.5555555555555556 * (CDbl(Display.Text) - 32)
				degree = "°F"
			Case "°C>F"
				Display.Text = 1.8 * CDbl(Display.Text) + 32
				degree = "°C"
			Case "n!"
				' Int floors first, so 4.7 becomes 4 and -0.5 becomes -1, which is reported as
				' Error. 0 gives 1, and 5 is multiplied up to 120 using the shared field i.
				Display.Text = Int(CDbl(Display.Text))
				If CDbl(Display.Text) = 0 Then
					Display.Text = 1
				ElseIf CDbl(Display.Text) < 0 Then
					Display.Text = "Error"
					eror = 1
					Exit Sub
				Else
					factorial = 1
					For i = 1 To CInt(CDbl(Display.Text))
						factorial = factorial * i
					Next 
					Display.Text = Str(factorial)
				End If
			' This pair and those below multiply in one direction and divide in the other by the
			' same constant, except °>r and r>°, which are written with different constants.
			Case "'>m"
				Display.Text = CDbl(Display.Text) / 3.280833333
			Case "m>'"
				Display.Text = CDbl(Display.Text) * 3.280833333
			Case "l>q"
				Display.Text = CDbl(Display.Text) * 1.05671
			Case "q>l"
				Display.Text = CDbl(Display.Text) / 1.05671
			Case "k>p"
				Display.Text = CDbl(Display.Text) * 2.204622341
			Case "p>k"
				Display.Text = CDbl(Display.Text) / 2.204622341
			Case "°>r"
				Display.Text = CDbl(Display.Text) * 3.1415926536 / 180
			Case "r>°"
				Display.Text = CDbl(Display.Text) / 0.01745329252
			Case "dms"
				' Fix truncates toward zero, splitting 12.5125 into 12 degrees, 30 minutes and 45
				' seconds. The seconds are rounded to the Decimalplaces setting, which is forced
				' to 2 only on the first dms use. Display.Text keeps the input.
				degrees = Fix(CDbl(Display.Text))
				fractionaldegrees = CDbl(Display.Text) - degrees
				minutes = Fix(fractionaldegrees * 60)
				fractionalminutes = (fractionaldegrees * 60) - minutes
				'set precision to 2 decimal places the first time it is used. if change precision then it's different
				If dmsplacesset = 0 Then
					Decimalplaces.Text = 2
					dmsplacesset = 1
				End If
				seconds = System.Math.Round(fractionalminutes * 60, CInt(Decimalplaces.Text))
				fractionalseconds = (fractionalminutes * 60) - seconds
			Case "J>c"
				Display.Text = CDbl(Display.Text) * 0.2389
			Case "c>J"
				Display.Text = CDbl(Display.Text) / 0.2389
			Case "a>P"
				Display.Text = CDbl(Display.Text) * 101325
			Case "P>a"
				Display.Text = CDbl(Display.Text) / 101325
		End Select
		
		' runner2 is filled through processnumber and stump. For dms it is overwritten below with
		' the degree, minute and second string.
		Call processnumber(Display.Text)
		runner2 = stump
		
		' Blanking the caption keeps it off the tape line, where the unit suffixes already show
		' the direction. store holds the caption until it is restored.
		If Conversion.Text = "°F>C" Then
			runner2 = runner2 & "°C"
			store = Conversion.Text
			Conversion.Text = ""
		End If
		
		If Conversion.Text = "°C>F" Then
			runner2 = runner2 & "°F"
			store = Conversion.Text
			Conversion.Text = ""
		End If
		
		If Conversion.Text = "dms" Then
			runner2 = degrees & "°" & minutes & "'" & seconds & "''"
			store = Conversion.Text
			Conversion.Text = ""
			degree = "°"
		End If
		
		' The blanked caption is restored before returning, because this exit skips the restore
		' further down.
		If rgon <> 0 Then
			operationexecute = 1
			decimalcount = 0
			
			degree = ""
			runner = ""
			runner2 = ""
			digitcount = 1
			If store <> "" Then Conversion.Text = store
			store = ""
			Call expbox()
			Exit Sub
		End If
		
		If konstanttrap = 0 Then
			' When the caption was blanked, only the separating space stands before runner on the
			' tape.
			tapelist(rw) = operation & Conversion.Text & " " & runner & degree & "   (= " & runner2 & ")"
		Else
			tapelist(rw) = "K" & operation & Conversion.Text & " " & runner & degree & "   (= " & runner2 & ")"
		End If
		
		If store <> "" Then Conversion.Text = store
		store = ""
		
		Call writeout()
		rw = rw + 1
		Call scrolopen()
		preprint = 1
		
		operationexecute = 1
		decimalcount = 0
		degree = ""
		runner = ""
		runner2 = ""
		digitcount = 1
		Call expbox()
		
	End Sub
	
	
End Class
