' Runs a paper-tape calculator form's regression, tape-file, selector and mode buttons, with
' Display.Text serving both as the entry field and as the prompt ("input X", "Select X1." and so
' on). Each handler checks a typed entry with qualify and check100, which reports rejection
' through goeror = 2, before storing it. Every line printed to the tape follows the same order:
' write tapelist(rw), call writeout, step rw, then call scrolopen. regression_Click and
' multipleregression_Click collect data and fit the coefficients a, b and a2, b1, b2 into shared
' fields. regression2 and regressionMultiple then read those fields to predict Y.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.FileIO
Partial Friend Class Calculator
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new form lazily when none exists or the stored one was disposed.
    ''' m_InitializingDefInstance is True only while that constructor runs. The setter swaps in any
    ''' instance without disposing the old one.
    ''' </summary>
    Public Shared Property DefInstance() As Calculator
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Calculator()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Calculator)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Predicts Y from the multiple fit with two calls per point: the first stores X1 and the
    ''' second computes Y. The note field records which of the two is awaited.
    ''' </summary>
    Private Sub regressionMultiple()

        ' A prompt still in the display means no number was typed, so the sequence restarts at X1
        ' and nothing is computed.
        If Display.Text = "input X1" Or Display.Text = "input X2" Or Display.Text = "input Y" Or Display.Text = "Select X1." Then
            Display.Text = "Select X1."
            note = "Select X1."
            Exit Sub
        End If
        If Display.Text = "Select X2." Then
            Display.Text = "Select X2."
            note = "Select X2."
            Exit Sub
        End If
        ' If CDbl cannot convert the text, control jumps to setup. A magnitude of at most
        ' 1.0E-100, zero included, also sets the error state.
        On Error GoTo setup
        If Math.Abs(CDbl(Display.Text)) <= 1.0E-100 Then
            Display.Text = "Error"
            ebox.Visible = False
            eror = 1
        End If
        On Error GoTo 0
        ' qualify returns 0 for an entry it rejects, and check100 rejects through goeror.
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
        ' Example: a2 = 1, b1 = 2, b2 = 3, X1 = 4 and an entered X2 = 5 give Y = 1 + 8 + 15 = 24.
        ' runner2 keeps X1's formatted text because the next processnumber call overwrites stump.
        If note = "Select X2." Then
            y = a2 + (b1 * X1) + (b2 * CDbl(Display.Text))
            processnumber(Str(X1))
            runner2 = stump
            processnumber(Display.Text)
            tapelist(rw) = "X1=" & runner2 & ", X2=" & stump
            writeout()
            rw = rw + 1
            scrolopen()
            processnumber(Str(y))
            tapelist(rw) = "  Y= " & stump
            writeout()
            rw = rw + 1
            scrolopen()
            operationexecute = 1
            functionsupport()
        End If
        If note = "Select X1." Then
            X1 = CDbl(Display.Text)
            operationexecute = 1
            functionsupport()
        End If
        ' The toggle runs after both branches, so each call handles exactly one of them. After an
        ' X2 call, note is still "Select X2." and flips back to X1.
        If note = "Select X1." Then
            Display.Text = "Select X2."
            note = "Select X2."
        Else
            Display.Text = "Select X1."
            note = "Select X1."
        End If
        ' Keeps the normal path out of the setup error handler.
        Exit Sub
setup:
        Display.Text = "Error"
        ebox.Visible = False
        eror = 1
    End Sub
    ''' <summary>
    ''' Predicts Y = a + b * X from the straight-line fit for each X entered. An empty display, a
    ''' prompt or a rejected entry leaves the tape untouched. Example: a = 1, b = 2 and X = 3 print
    ''' Y = 7.
    ''' </summary>
    Private Sub regression2()
        If Not Display.Text = "" Then
            If Display.Text = "input X" Or Display.Text = "input Y" Or Display.Text = "Select X." Then
                Display.Text = "Select X."
                GoTo continuation2
            End If
            response = 0
            response = qualify(Display.Text)
            If response = 0 Then
                Display.Text = "Re-enter."
                operationexecute = 1
                GoTo continuation2
            End If
            check100()
            If goeror = 2 Then
                operationexecute = 1
                GoTo continuation2
            End If
        Else
            Display.Text = "Re-enter."
            operationexecute = 1
            GoTo continuation2
        End If
        y = a + (b * CDbl(Display.Text))
        processnumber(Str(y))
        tapelist(rw) = "X= " & Display.Text & ":  Y= " & stump

        writeout()
        rw = rw + 1
        scrolopen()
        Display.Text = "Select X."
        operationexecute = 1
        functionsupport()
continuation2:
    End Sub

    ''' <summary>
    ''' Steps the constant selector backward through pi, rand, R2, R, h, k, G, mol, c, e and back to
    ''' pi. Any other text is left unchanged.
    ''' </summary>
    Private Sub cnstntreverse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cnstntreverse.Click
        fixdecimalplaces()
        Select Case constants.Text
            Case "pi"
                constants.Text = "rand"
            Case "e"
                constants.Text = "pi"
            Case "c"
                constants.Text = "e"
            Case "mol"
                constants.Text = "c"
            Case "G"
                constants.Text = "mol"
            Case "k"
                constants.Text = "G"
            Case "h"
                constants.Text = "k"
            Case "R"
                constants.Text = "h"
            Case "R2"
                constants.Text = "R"
            Case "rand"
                constants.Text = "R2"
        End Select
    End Sub

    ''' <summary>
    ''' Opening the menu item loads the tape as well, through the click handler.
    ''' </summary>
    Public Sub loadtape_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles loadtape.Popup
        loadtape_Click(eventSender, eventArgs)
    End Sub
    ''' <summary>
    ''' Appends the saved tape after the current entries instead of replacing them.
    ''' </summary>
    Public Sub loadtape_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles loadtape.Click
        On Error GoTo nofile
        ' A failure to open or to read the file reaches nofile, which closes it.
        FileOpen(2, "tapelist.txt", OpenMode.Input)
        ' File layout: lastindex, then a count added to overlongs, then entries 0 to lastindex.
        Input(2, lastindex)
        Dim overlongcount As Integer
        Input(2, overlongcount)
        overlongs = overlongs + overlongcount
        ' Entries land at rw + i. Example: rw = 5 and lastindex = 2 fill slots 5 to 7, rw becomes
        ' 7, and then 8 after the display update.
        For i = 0 To lastindex
            Input(2, tapelist(rw + i))
        Next
        ' FileClose with no argument closes every open file, including file number 2.
        FileClose()
        On Error GoTo 0
        rw = rw + lastindex
        scrollused = 1
        scrolopen()
        writeout()
        ' The tape is shown down to the last loaded entry, and rw then steps past it.
        rw = rw + 1
        Exit Sub
nofile:
        FileClose()
        Display.Text = "No tape saved."

        eror = 1
    End Sub
    ''' <summary>
    ''' Writes entries 0 to rw - 1, recording rw - 1 as the last index. Example: rw = 3 writes a
    ''' header of 2 and three entries.
    ''' </summary>
    Private Sub Savetape_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Savetape.Click
        On Error GoTo nofile
        FileOpen(2, "tapelist.txt", OpenMode.Output)
        ' The layout loadtape_Click reads back. WriteLine quotes each entry, so Input reads an
        ' entry that holds a comma whole.
        WriteLine(2, rw - 1, overlongs)
        For i = 0 To rw - 1
            WriteLine(2, tapelist(i))
        Next
        FileClose(2)
        Exit Sub
nofile:
        ' Any open or write failure lands here and shows the same message, whatever the cause.
        FileClose(2)
        Display.Text = "No C: drive"
        eror = 1
    End Sub
    ''' <summary>
    ''' Moves the memory slot down by one, wrapping from 0 to 9, only when no error is pending. It
    ''' then shows that slot's stored value.
    ''' </summary>
    Private Sub memdown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles memdown.Click
        If eror = 0 Then
            Select Case memset
                Case 0
                    lblMemory.Text = "Memory - 9"
                    memset = 9
                Case 1
                    lblMemory.Text = "Memory - 0"
                    memset = 0
                Case 2
                    lblMemory.Text = "Memory - 1"
                    memset = 1
                Case 3
                    lblMemory.Text = "Memory - 2"
                    memset = 2
                Case 4
                    lblMemory.Text = "Memory - 3"
                    memset = 3
                Case 5
                    lblMemory.Text = "Memory - 4"
                    memset = 4
                Case 6
                    lblMemory.Text = "Memory - 5"
                    memset = 5
                Case 7
                    lblMemory.Text = "Memory - 6"
                    memset = 6
                Case 8
                    lblMemory.Text = "Memory - 7"
                    memset = 7
                Case 9
                    lblMemory.Text = "Memory - 8"
                    memset = 8

            End Select

            ' The list keeps just the one value of the selected slot.
            Mem.Items.Clear()
            Mem.Items.Add("  " & VB6.Format(memory(memset), ""))
        End If
    End Sub
    ''' <summary>
    ''' The button text acts as the state: "Mreg" starts a session, and then each press stores X1,
    ''' X2 or Y in turn. The fit is recalculated after each completed Y once three points exist.
    ''' </summary>
    Private Sub multipleregression_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles multipleregression.Click
        fixdecimalplaces()
        If n > 1000 Then Exit Sub
        If Not Display.Text = "" Then
            ' A prompt in the display means nothing new was typed, so the press is ignored.
            If Display.Text = "input X1" Or Display.Text = "input X2" Or Display.Text = "input Y" Then GoTo con3
            response = 0
            response = qualify(Display.Text)
            If response = 0 Then
                Display.Text = "Re-enter."
                operationexecute = 1
                decimalcount = 0
                GoTo con3
            End If
            check100()
            If goeror = 2 Then
                operationexecute = 1
                decimalcount = 0
                GoTo con3
            End If
        End If
        If eror = 0 Then
            rgon = 1
            operation = "Mreg"
            ' The first press prints the table header and, if replay2 is set, reprints the n2
            ' stored points. nn = n2 * 3 then makes the next entry point n2 + 1.
            If multipleregression.Text = "Mreg" Then
                multipleregression.Text = "X1"
                nn = 0
                nudge = 0
                Display.Text = "input X1"
                Decimalplaces.Text = 4
                tapelist(rw) = "Multiple Regression Anal."
                writeout()
                rw = rw + 1
                scrolopen()
                tapelist(rw) = "n     X1     X2     Y"
                writeout()
                rw = rw + 1
                scrolopen()
                tapelist(rw) = "-----------------------"
                writeout()
                rw = rw + 1
                scrolopen()
                If replay2 = 1 Then
                    For j = 1 To n2
                        tapelist(rw) = j & ".  " & X1input(j) & "    " & X2input(j) & "    " & Y2input(j)
                        writeout()
                        rw = rw + 1
                        scrolopen()
                    Next
                    nn = n2 * 3
                    replay2 = 0
                End If
                GoTo con3
            End If
            ' nn counts single entries before it is stepped. Example: nn = 0, 1, 2 give n = 1, and
            ' nn = 3 gives n = 2.
            n = 1 + Int(nn / 3)

            n2 = n
            nn = nn + 1

            Select Case multipleregression.Text
                Case "X1"
                    X1input(n) = Display.Text
                    multipleregression.Text = "X2"
                    goregression = 0
                    Display.Text = "input X2"
                    operationexecute = 1
                    decimalcount = 0
                Case "X2"
                    X2input(n) = Display.Text
                    multipleregression.Text = "Y"
                    goregression = 0
                    Display.Text = "input Y"
                    operationexecute = 1
                    decimalcount = 0
                Case "Y"
                    Y2input(n) = Display.Text
                    multipleregression.Text = "X1"
                    goregression = 1
                    Display.Text = "input X1"
                    operationexecute = 1
                    decimalcount = 0
                    ' After a fit, nudge = 1 moves rw back over the three result lines. The new
                    ' data row replaces them and fresh results follow, so the tape shows only the
                    ' latest fit.
                    If nudge = 1 Then rw = rw - 3
                    tapelist(rw) = n & ".  " & X1input(n) & "  " & X2input(n) & "  " & Y2input(n)
                    writeout()
                    rw = rw + 1
                    scrolopen()
            End Select
            If n >= 3 And goregression = 1 Then
                sumX1val = 0
                sumX2val = 0
                sumY2val = 0
                sumY2sqrd = 0
                sumX1sqrd = 0
                sumX2sqrd = 0
                sumX1timesY = 0
                sumX2timesY = 0
                sumX1timesX2 = 0
                stderr = 0
                For i = 1 To n
                    sumX1val = sumX1val + CDbl(X1input(i))
                    sumX2val = sumX2val + CDbl(X2input(i))
                    sumY2val = sumY2val + CDbl(Y2input(i))

                    sumY2sqrd = sumY2sqrd + (CDbl(Y2input(i))) ^ 2
                    sumX1sqrd = sumX1sqrd + (CDbl(X1input(i))) ^ 2
                    sumX2sqrd = sumX2sqrd + (CDbl(X2input(i))) ^ 2
                    sumX1timesY = sumX1timesY + (CDbl(X1input(i)) * CDbl(Y2input(i)))
                    sumX2timesY = sumX2timesY + (CDbl(X2input(i)) * CDbl(Y2input(i)))
                    sumX1timesX2 = sumX1timesX2 + (CDbl(X1input(i)) * CDbl(X2input(i)))

                Next i
                x1bar = sumX1val / n
                x2bar = sumX2val / n
                y2bar = sumY2val / n
                ' These turn the raw sums into sums of squares and products about the means.
                sumY2sqrd = sumY2sqrd - (n * y2bar ^ 2)
                sumX1sqrd = sumX1sqrd - (n * x1bar ^ 2)
                sumX2sqrd = sumX2sqrd - (n * x2bar ^ 2)
                sumX1timesY = sumX1timesY - (n * x1bar * y2bar)
                sumX2timesY = sumX2timesY - (n * x2bar * y2bar)
                sumX1timesX2 = sumX1timesX2 - (n * x1bar * x2bar)
                ' A zero denominator, as when X1 and X2 are collinear, leaves b1, b2 and a2 at
                ' their previous values.
                If ((sumX1timesX2) ^ 2) - (sumX1sqrd * sumX2sqrd) <> 0 Then
                    ' Example: points (X1, X2, Y) = (0, 0, 1), (1, 0, 3), (0, 1, 4) give Sx1x1 =
                    ' Sx2x2 = 2/3, Sx1x2 = -1/3, Sx1y = 1/3 and Sx2y = 4/3. That yields b2 = -1 /
                    ' (-1/3) = 3, b1 = 2 and a2 = 1.
                    b2 = ((sumX1timesY * sumX1timesX2) - (sumX1sqrd * sumX2timesY)) / (((sumX1timesX2) ^ 2) - (sumX1sqrd * sumX2sqrd))
                    b1 = ((sumX1timesY) - (b2 * sumX1timesX2)) / sumX1sqrd
                    a2 = y2bar - (b1 * x1bar) - (b2 * x2bar)
                End If
                ' The standard error uses n - 3 degrees of freedom, so it needs four points.
                ' Math.Abs keeps a slightly negative rounding residue from failing the square
                ' root.
                If n >= 4 Then
                    stderr = ((Math.Abs((sumY2sqrd) - (b1 * sumX1timesY) - (b2 * sumX2timesY))) / (n - 3)) ^ 0.5
                End If
                ' In the three-point example, (2 * 1/3 + 3 * 4/3) / (14/3) = 1, an exact fit.
                If sumY2sqrd <> 0 Then
                    MulCoefDeterm = ((b1 * sumX1timesY) + (b2 * sumX2timesY)) / sumY2sqrd
                Else
                    MulCoefDeterm = 0
                End If
                ' processnumber leaves its formatted result in stump, so each result is copied
                ' before the next call.
                processnumber(Str(b1))
                Dim mod1 As String
                mod1 = stump
                processnumber(Str(b2))
                Dim mod2 As String
                mod2 = stump
                tapelist(rw) = " m1=" & mod1 & " m2=" & mod2
                writeout()
                rw = rw + 1
                scrolopen()
                nudge = 1
                processnumber(Str(a2))
                Dim intercept2text As String
                intercept2text = stump

                processnumber(Str(stderr))
                Dim stderrtext As String
                stderrtext = stump
                tapelist(rw) = " b=" & intercept2text & " std.er.=" & stderrtext
                writeout()
                rw = rw + 1
                scrolopen()
                processnumber(Str(MulCoefDeterm))
                Dim determtext As String
                determtext = stump

                tapelist(rw) = " mult.coef.determ.=" & determtext
                writeout()
                rw = rw + 1
                scrolopen()
            End If
        End If
        operation = "Mreg"

con3:
    End Sub
    ''' <summary>
    ''' Handles the straight-line fit in the same way, alternating X and Y entries and refitting
    ''' after each Y once two points exist.
    ''' </summary>
    Private Sub regression_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles regression.Click
        fixdecimalplaces()
        If n > 1000 Then Exit Sub
        If Not Display.Text = "" Then
            If Display.Text = "input X" Or Display.Text = "input Y" Then GoTo conti2
            response = 0
            response = qualify(Display.Text)
            If response = 0 Then
                Display.Text = "Re-enter."
                operationexecute = 1
                decimalcount = 0
                GoTo conti2
            End If
            check100()
            If goeror = 2 Then
                operationexecute = 1
                decimalcount = 0
                GoTo conti2
            End If
        End If
        If eror = 0 Then
            rgon = 1
            operation = "reg"
            If regression.Text = "Lreg" Then
                Decimalplaces.Text = 4
                regression.Text = "X"
                ' nn steps by 0.5 per entry, so the X and Y of one point share n = Int(nn).
                ' Example: X gives nn = 1 and Y gives nn = 1.5, both n = 1, and the next X gives
                ' nn = 2. A replay sets nn = n1 + 0.5, so the next X becomes point n1 + 1.
                nn = 0.5
                nudge = 0
                Display.Text = "input X"
                tapelist(rw) = "Least Squares Linear Fit"
                writeout()
                rw = rw + 1
                scrolopen()
                tapelist(rw) = "n       X       Y"
                writeout()
                rw = rw + 1
                scrolopen()
                tapelist(rw) = "---------------------"
                writeout()
                rw = rw + 1
                scrolopen()
                If replay = 1 Then
                    For j = 1 To n1
                        tapelist(rw) = j & ".    " & Xinput(j) & "    " & Yinput(j)
                        writeout()
                        rw = rw + 1
                        scrolopen()
                    Next
                    nn = n1 + 0.5
                    replay = 0
                End If
                GoTo conti2

            End If

            nn = nn + 0.5
            n = Int(nn)
            n1 = n

            If regression.Text = "X" Then
                Xinput(n) = Display.Text
                regression.Text = "Y"
                goregression = 0
                Display.Text = "input Y"
                operationexecute = 1
            Else
                Yinput(n) = Display.Text
                regression.Text = "X"
                goregression = 1
                Display.Text = "input X"
                operationexecute = 1
                ' Moves rw back over the four result lines of the previous fit so they are
                ' rewritten after the new data row.
                If nudge = 1 Then rw = rw - 4
                tapelist(rw) = n & ".    " & Xinput(n) & "    " & Yinput(n)
                writeout()
                rw = rw + 1
                scrolopen()
            End If
            If n >= 2 And goregression = 1 Then
                sumXval = 0
                sumXsqrd = 0
                sumXtimesY = 0
                sumYval = 0
                sumYsqrd = 0
                For i = 1 To n
                    sumXtimesY = sumXtimesY + CDbl(Xinput(i)) * CDbl(Yinput(i))
                    sumXsqrd = sumXsqrd + (CDbl(Xinput(i))) ^ 2
                    sumYsqrd = sumYsqrd + (CDbl(Yinput(i))) ^ 2
                    sumXval = sumXval + CDbl(Xinput(i))
                    sumYval = sumYval + CDbl(Yinput(i))

                Next i
                xbar = (sumXval) / n
                ybar = (sumYval) / n
                Xbarsqrd = xbar ^ 2

                ' Sxx is zero when every X is equal. The handler then prompts and exits before
                ' printing anything or calling functionsupport.
                If (sumXsqrd - (n * Xbarsqrd)) <> 0 Then
                    ' Example: points (1, 1), (2, 3), (3, 5) give Sxy = 22 - 18 = 4 and Sxx = 14 -
                    ' 12 = 2, so b = 2 and a = 3 - 2 * 2 = -1.
                    b = ((sumXtimesY - (n * xbar * ybar)) / (sumXsqrd - (n * Xbarsqrd)))
                Else
                    Display.Text = "m=0.Input X."
                    GoTo conti2

                End If
                a = ybar - (b * xbar)
                processnumber(Str(b))
                figuretext = stump

                processnumber(Str(a))
                intercepttext = stump

                ' The result is the explained part of the variation over the total. In the
                ' example, (-9 + 44 - 27) / (35 - 27) = 1.
                If (sumYsqrd - n * ybar ^ 2) <> 0 Then
                    coefdeterm = ((a * sumYval) + (b * sumXtimesY) - (n * ybar ^ 2)) / (sumYsqrd - (n * ybar ^ 2))
                Else
                    coefdeterm = 0
                End If
                coefdeterm2 = coefdeterm

                ' A zero denominator occurs when all X or all Y are equal, and the coefficient is
                ' then reported as 0.
                If (((sumXsqrd - n * xbar ^ 2) * (sumYsqrd - (n * ybar ^ 2)))) ^ 0.5 <> 0 Then
                    corCOEF = (sumXtimesY - (n * xbar * ybar)) / (((sumXsqrd - n * xbar ^ 2) * (sumYsqrd - (n * ybar ^ 2)))) ^ 0.5
                Else
                    corCOEF = 0
                End If

                sumDevsY = 0
                For i = 1 To n
                    sumDevsY = sumDevsY + ((CDbl(Yinput(i)) - ybar) ^ 2)
                Next
                ' The standard error uses n - 2 degrees of freedom and so needs three points.
                If n >= 3 Then
                    standarderror = (Math.Abs((sumYsqrd - a * sumYval - b * sumXtimesY) / (n - 2))) ^ 0.5
                End If


                tapelist(rw) = "m= " & figuretext & "   b= " & intercepttext
                writeout()
                rw = rw + 1
                scrolopen()
                nudge = 1
                processnumber(Str(standarderror))
                figuretext = stump
                ' With only two points a blank line fills the slot. That keeps the result block at
                ' four lines, which the rw - 4 rewind depends on.
                If n >= 3 Then
                    tapelist(rw) = "std.er.= " & figuretext

                Else
                    tapelist(rw) = " "
                End If
                writeout()
                rw = rw + 1
                scrolopen()

                processnumber(Str(coefdeterm2))
                figuretext = stump

                tapelist(rw) = "coef.det.= " & figuretext
                writeout()
                rw = rw + 1
                scrolopen()

                processnumber(Str(corCOEF))
                figuretext = stump
                tapelist(rw) = "cor.coef.= " & figuretext
                writeout()
                rw = rw + 1
                scrolopen()
                operation = "reg"
            End If

        End If
        ' Reached on every path except the early exits to conti2.
        functionsupport()
conti2:
    End Sub
    ''' <summary>
    ''' Fills the about dialog's captions and shows it modally.
    ''' </summary>
    Private Sub About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles About.Click
        aboutform3.Text = "Papertape Calculator 1.0 by Pat Example."
        aboutform3.Title.Text = "PAPERTAPE CALCULATOR 1.03."
        aboutform3.DescriptionLabel.Text = "This calculator is freeware. However, the continuing improvement of this software can be encouraged by sending $10.00 per copy in use to the author's PayPal account (www.PayPal.com) at pat.example@example.com."
        aboutform3.lblDisclaimer.Text = "This software comes with no warranty of any kind. Us it at your own risk. It is not to be reverse engineered or modified in anyway. It may be freely distributed as is."
        aboutform3.lblVersion.Text = "by Pat Example.  (http://www.patexample.example)"
        aboutform3.ShowDialog()

    End Sub
    ''' <summary>
    ''' Switches between currency mode at two decimal places and real mode at six.
    ''' </summary>
    Private Sub ChkCurrency_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkcurrency.Click
        If chkcurrency.Text = "Real" Then
            chkcurrency.Text = "Currency"
            Decimalplaces.Text = 2
        Else
            chkcurrency.Text = "Real"
            Decimalplaces.Text = 6
        End If
    End Sub
    ''' <summary>
    ''' The help file is opened by a relative path, so it is looked up from the current working
    ''' directory.
    ''' </summary>
    Public Sub Help_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles help.Click
        instruct1.RichTextBox1.LoadFile("Papertape Calculator Documentation.rtf")
        instruct1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Cycles the statistic mode through five states, wrapping after rms. The counter advances even
    ''' when blocker is nonzero, but the label and getmean change only when blocker is zero.
    ''' </summary>
    Private Sub mean_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mean.Click
        scrll = scrll + 1
        If scrll = 5 Then scrll = 0
        If blocker <> 0 Then GoTo u
        Select Case scrll
            Case 4
                mean.Text = "rms"
                getmean = 4
            Case 3
                mean.Text = "s"
                getmean = 3
            Case 2
                mean.Text = "s2"
                getmean = 2
            Case 1
                mean.Text = ChrW(181)
                getmean = 1
                showdata = 1
            Case 0
                mean.Text = "stat"
                getmean = 0
        End Select

        ' Entering the mean state lists the collected data once. lockout then stops this handler
        ' from listing it again.
        If meancount > 0 Then
            If showdata = 1 And lockout = 0 Then
                For i = 1 To meancount
                    tapelist(rw) = "+ " & meandata(i)
                    writeout()
                    rw = rw + 1
                    scrolopen()
                Next
                showdata = 0
                lockout = 1
            End If
        End If
u:
    End Sub
End Class
