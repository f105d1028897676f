' Stand-in for the VB6 compatibility library, which is not to be had here: only the one member
' the calculator calls, VB6.Format, handed on to Microsoft.VisualBasic's own Format.
Namespace Microsoft.VisualBasic.Compatibility
	Public Module VB6
		Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
			Return Strings.Format(Expression, Style)
		End Function
	End Module
End Namespace
