<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts the calculator in a fresh working directory, as a user starts it, and
' presses its buttons.
Public MustInherit Class CalculatorTest
	Implements IDisposable

	Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Private ReadOnly startFolder As String = Environment.CurrentDirectory
	Friend Calc As Calculator

	Protected Sub New()
		Directory.CreateDirectory(Folder)
		For Each name As String In {"EULA.rtf", "Papertape Calculator Documentation.rtf"}
			File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), Path.Combine(Folder, name))
		Next
		Environment.CurrentDirectory = Folder
	End Sub

	' Shows the calculator; its Load shows the licence agreement, which the user accepts.
	Friend Sub Start()
		Using OnDialog(Of EULA)(Sub(dialog)
			dialog.EULAaccept.PerformClick()
			dialog.OKButton.PerformClick()
		End Sub)
			Calc = New Calculator()
			Calc.Show()
		End Using
	End Sub

	' Runs the action on the dialog of type T once it shows, from inside its modal loop.
	Friend Shared Function OnDialog(Of T As Form)(ByVal action As Action(Of T)) As Timer
		Dim timer As New Timer With {.Interval = 20}
		AddHandler timer.Tick, Sub()
			For Each open As Form In Application.OpenForms
				If TypeOf open Is T AndAlso open.Visible Then
					timer.Stop()
					timer.Dispose()
					action(DirectCast(open, T))
					Exit For
				End If
			Next
		End Sub
		timer.Start()
		Return timer
	End Function

	' Presses the keys named by the characters: digits, . + - * / = ( ) %.
	Friend Sub Keys(ByVal typed As String)
		For Each key As Char In typed
			Dim button As Button
			Select Case key
				Case "0"c To "9"c : button = CallByName(Calc, "bttn" & key, CallType.Get)
				Case "."c : button = Calc.decimalpoint
				Case "+"c : button = Calc.plus
				Case "-"c : button = Calc.minus
				Case "*"c : button = Calc.times
				Case "/"c : button = Calc.divide
				Case "="c : button = Calc.equal
				Case "("c : button = Calc.OP
				Case ")"c : button = Calc.CP
				Case Else : button = Calc.percent
			End Select
			button.PerformClick()
		Next
	End Sub

	' Enters each value and presses the data key after it, as for Lreg and Mreg.
	Friend Sub Enter(ByVal dataKey As Button, ByVal ParamArray values As String())
		For Each value As String In values
			Keys(value)
			dataKey.PerformClick()
		Next
	End Sub

	' Steps a function key's caption with its ^ key, enters the value (a leading "-" with +/-)
	' and presses the function key.
	Friend Sub Apply(ByVal steps As Integer, ByVal up As Button, ByVal value As String, ByVal functionKey As Button)
		For press = 1 To steps
			up.PerformClick()
		Next
		Keys(value.TrimStart("-"c))
		If value.StartsWith("-") Then Calc.plusminus.PerformClick()
		functionKey.PerformClick()
	End Sub

	' Raises a control's mouse event, as the user's mouse does.
	Friend Shared Sub UserEvent(ByVal control As Control, ByVal handler As String, ByVal args As EventArgs)
		GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {args})
	End Sub

	Friend ReadOnly Property Shown As String
		Get
			Return Calc.Display.Text.Trim()
		End Get
	End Property

	Friend ReadOnly Property Tape As String()
		Get
			Return Calc.papertape.Items.Cast(Of String)().ToArray()
		End Get
	End Property

	Public Sub Dispose() Implements IDisposable.Dispose
		If Calc IsNot Nothing Then Calc.Dispose()
		FileSystem.FileClose()
		Environment.CurrentDirectory = startFolder
		Directory.Delete(Folder, True)
	End Sub
End Class
