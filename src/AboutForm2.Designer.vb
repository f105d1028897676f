Option Strict Off
Option Explicit On
Partial Friend Class AboutForm2
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents Title As System.Windows.Forms.Label
	Public WithEvents DescriptionLabel As System.Windows.Forms.Label
	Public WithEvents lblDisclaimer As System.Windows.Forms.Label
	Public WithEvents lblVersion As System.Windows.Forms.Label
	Public WithEvents OKButton As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Title = New System.Windows.Forms.Label()
		Me.DescriptionLabel = New System.Windows.Forms.Label()
		Me.lblDisclaimer = New System.Windows.Forms.Label()
		Me.lblVersion = New System.Windows.Forms.Label()
		Me.OKButton = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'Title
		'
		Me.Title.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Title.Location = New System.Drawing.Point(16, 16)
		Me.Title.Name = "Title"
		Me.Title.Size = New System.Drawing.Size(368, 24)
		Me.Title.TabIndex = 0
		'
		'DescriptionLabel
		'
		Me.DescriptionLabel.Location = New System.Drawing.Point(16, 48)
		Me.DescriptionLabel.Name = "DescriptionLabel"
		Me.DescriptionLabel.Size = New System.Drawing.Size(368, 64)
		Me.DescriptionLabel.TabIndex = 1
		'
		'lblDisclaimer
		'
		Me.lblDisclaimer.Location = New System.Drawing.Point(16, 120)
		Me.lblDisclaimer.Name = "lblDisclaimer"
		Me.lblDisclaimer.Size = New System.Drawing.Size(368, 56)
		Me.lblDisclaimer.TabIndex = 2
		'
		'lblVersion
		'
		Me.lblVersion.Location = New System.Drawing.Point(16, 184)
		Me.lblVersion.Name = "lblVersion"
		Me.lblVersion.Size = New System.Drawing.Size(368, 24)
		Me.lblVersion.TabIndex = 3
		'
		'OKButton
		'
		Me.OKButton.Location = New System.Drawing.Point(312, 216)
		Me.OKButton.Name = "OKButton"
		Me.OKButton.Size = New System.Drawing.Size(72, 25)
		Me.OKButton.TabIndex = 4
		Me.OKButton.Text = "OK"
		'
		'AboutForm2
		'
		Me.AcceptButton = Me.OKButton
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(400, 252)
		Me.Controls.Add(Me.Title)
		Me.Controls.Add(Me.DescriptionLabel)
		Me.Controls.Add(Me.lblDisclaimer)
		Me.Controls.Add(Me.lblVersion)
		Me.Controls.Add(Me.OKButton)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "AboutForm2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
