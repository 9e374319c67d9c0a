Partial Class frmChek
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents mProgr As System.Windows.Forms.ProgressBar
	Friend WithEvents lInfo As System.Windows.Forms.Label
	'Required by the Windows Form Designer
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.mProgr = New System.Windows.Forms.ProgressBar
		Me.lInfo = New System.Windows.Forms.Label
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.mProgr, Me.lInfo})
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(336, 64)
		Me.Panel1.TabIndex = 0
		'
		'mProgr
		'
		Me.mProgr.Location = New System.Drawing.Point(7, 40)
		Me.mProgr.Name = "mProgr"
		Me.mProgr.Size = New System.Drawing.Size(320, 17)
		Me.mProgr.TabIndex = 3
		'
		'lInfo
		'
		Me.lInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lInfo.ForeColor = System.Drawing.Color.MediumBlue
		Me.lInfo.Location = New System.Drawing.Point(8, 8)
		Me.lInfo.Name = "lInfo"
		Me.lInfo.Size = New System.Drawing.Size(320, 24)
		Me.lInfo.TabIndex = 2
		Me.lInfo.Text = "Label1"
		'
		'frmChek
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(336, 64)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmChek"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "frmChek"
		Me.Panel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
