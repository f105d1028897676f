' Help window whose one read-only rich text box fills the form, centred on its parent.
Option Strict Off
Option Explicit On
Friend Class Instruct
	Inherits System.Windows.Forms.Form
	Public WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
		Me.SuspendLayout()
		'
		'RichTextBox1
		'
		Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.RichTextBox1.Name = "RichTextBox1"
		Me.RichTextBox1.ReadOnly = True
		Me.RichTextBox1.TabIndex = 0
		'
		'Instruct
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(520, 440)
		Me.Controls.Add(Me.RichTextBox1)
		Me.Name = "Instruct"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Help"
		Me.ResumeLayout(False)
	End Sub
End Class
