Option Strict Off
Option Explicit On
Partial Friend Class EULA
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
	Public WithEvents EULAaccept As System.Windows.Forms.RadioButton
	Public WithEvents EULAdecline As System.Windows.Forms.RadioButton
	Public WithEvents OKButton As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
		Me.EULAaccept = New System.Windows.Forms.RadioButton()
		Me.EULAdecline = New System.Windows.Forms.RadioButton()
		Me.OKButton = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'RichTextBox1
		'
		Me.RichTextBox1.Location = New System.Drawing.Point(8, 8)
		Me.RichTextBox1.Name = "RichTextBox1"
		Me.RichTextBox1.ReadOnly = True
		Me.RichTextBox1.Size = New System.Drawing.Size(416, 248)
		Me.RichTextBox1.TabIndex = 0
		'
		'EULAaccept
		'
		Me.EULAaccept.Location = New System.Drawing.Point(8, 264)
		Me.EULAaccept.Name = "EULAaccept"
		Me.EULAaccept.Size = New System.Drawing.Size(300, 20)
		Me.EULAaccept.TabIndex = 1
		Me.EULAaccept.Text = "I accept the agreement"
		'
		'EULAdecline
		'
		Me.EULAdecline.Checked = True
		Me.EULAdecline.Location = New System.Drawing.Point(8, 288)
		Me.EULAdecline.Name = "EULAdecline"
		Me.EULAdecline.Size = New System.Drawing.Size(300, 20)
		Me.EULAdecline.TabIndex = 2
		Me.EULAdecline.TabStop = True
		Me.EULAdecline.Text = "I do not accept the agreement"
		'
		'OKButton
		'
		Me.OKButton.Location = New System.Drawing.Point(352, 280)
		Me.OKButton.Name = "OKButton"
		Me.OKButton.Size = New System.Drawing.Size(72, 25)
		Me.OKButton.TabIndex = 3
		Me.OKButton.Text = "OK"
		'
		'EULA
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(432, 316)
		Me.Controls.Add(Me.RichTextBox1)
		Me.Controls.Add(Me.EULAaccept)
		Me.Controls.Add(Me.EULAdecline)
		Me.Controls.Add(Me.OKButton)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "EULA"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Licence Agreement"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
