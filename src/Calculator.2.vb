Partial Friend Class Calculator
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
	''' <summary>
	''' WithEvents lets any Handles clause naming these fields bind to them. Assigning a different
	''' control to a field moves those handlers to the new control and drops them from the old one.
	''' </summary>
	Public WithEvents squareroot As System.Windows.Forms.Button
	''' <summary>
	''' Because these fields are Public and the class is Friend, any code in the same assembly can
	''' read or replace them; each holds Nothing until a control is assigned, so Handles-bound
	''' handlers stay unbound until then.
	''' </summary>
	Public WithEvents inverse As System.Windows.Forms.Button
	Public WithEvents ExitButton As System.Windows.Forms.Button
	Public WithEvents backspace As System.Windows.Forms.Button
	''' <summary>
	''' A VScrollBar's Value can be set in code anywhere from Minimum to Maximum, but user dragging
	''' reaches at most Maximum minus LargeChange plus one; with the defaults 0, 100 and 10 that is
	''' 91.
	''' </summary>
	Public WithEvents Scrolltape As System.Windows.Forms.VScrollBar
	Public WithEvents Savetape As System.Windows.Forms.Button
	Public WithEvents exponent As System.Windows.Forms.Button
	''' <summary>
	''' Both ListBoxes keep their entries in the Items collection; SelectedIndex is -1 when nothing
	''' is selected, so code reading a selection must handle that case.
	''' </summary>
	Public WithEvents Mem As System.Windows.Forms.ListBox
	Public WithEvents papertape As System.Windows.Forms.ListBox
	Public WithEvents setmemory As System.Windows.Forms.Button
	Public WithEvents readmemory As System.Windows.Forms.Button
	Public WithEvents submemory As System.Windows.Forms.Button
	Public WithEvents addmemory As System.Windows.Forms.Button
	Public WithEvents negexp As System.Windows.Forms.Button
	Public WithEvents ClearList As System.Windows.Forms.Button
	Public WithEvents plusminus As System.Windows.Forms.Button
	Public WithEvents bttn0 As System.Windows.Forms.Button
	Public WithEvents decimalpoint As System.Windows.Forms.Button
	Public WithEvents equal As System.Windows.Forms.Button
	Public WithEvents bttn1 As System.Windows.Forms.Button
	Public WithEvents bttn2 As System.Windows.Forms.Button
	Public WithEvents bttn3 As System.Windows.Forms.Button
	Public WithEvents plus As System.Windows.Forms.Button
	Public WithEvents bttn4 As System.Windows.Forms.Button
	Public WithEvents bttn5 As System.Windows.Forms.Button
	Public WithEvents bttn6 As System.Windows.Forms.Button
	Public WithEvents minus As System.Windows.Forms.Button
	Public WithEvents times As System.Windows.Forms.Button
	Public WithEvents bttn9 As System.Windows.Forms.Button
	Public WithEvents bttn8 As System.Windows.Forms.Button
	Public WithEvents bttn7 As System.Windows.Forms.Button
	Public WithEvents divide As System.Windows.Forms.Button
	Public WithEvents clear As System.Windows.Forms.Button
	''' <summary>
	''' TextBox.Text is a String, not a number, so any arithmetic on it needs a conversion that can
	''' fail on empty or non-numeric text.
	''' </summary>
	Public WithEvents Display As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblMemory As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	''' <summary>
	''' These are classic MenuItem entries, not ToolStripMenuItem, so they only appear when placed
	''' under a MainMenu or ContextMenu.
	''' </summary>
	Public WithEvents Loadload As System.Windows.Forms.MenuItem
	Public WithEvents loadtape As System.Windows.Forms.MenuItem
	Public WithEvents Exit2 As System.Windows.Forms.MenuItem
	''' <summary>
	''' A MenuItem that has child items opens a submenu instead of acting on its own click, while
	''' one without children raises Click when chosen.
	''' </summary>
	Public WithEvents file As System.Windows.Forms.MenuItem
	Public WithEvents help As System.Windows.Forms.MenuItem
	Public WithEvents helphelp As System.Windows.Forms.MenuItem
	Public WithEvents Advert As System.Windows.Forms.MenuItem
#End Region
End Class
