Partial Class frmChange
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
	Friend WithEvents tKey As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents bNo As System.Windows.Forms.Button
	Friend WithEvents t1 As System.Windows.Forms.TextBox
	Friend WithEvents bOk As System.Windows.Forms.Button
	Friend WithEvents t2 As System.Windows.Forms.TextBox
	'Required by the Windows Form Designer
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChange))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.RadioButton1 = New System.Windows.Forms.RadioButton
		Me.RadioButton2 = New System.Windows.Forms.RadioButton
		Me.Label1 = New System.Windows.Forms.Label
		Me.t1 = New System.Windows.Forms.TextBox
		Me.t2 = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.bNo = New System.Windows.Forms.Button
		Me.bOk = New System.Windows.Forms.Button
		Me.Label3 = New System.Windows.Forms.Label
		Me.tKey = New System.Windows.Forms.TextBox
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.tKey)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.RadioButton2)
		Me.GroupBox1.Controls.Add(Me.RadioButton1)
		Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(128, 104)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Об'єкт"
		'
		'RadioButton1
		'
		Me.RadioButton1.Checked = True
		Me.RadioButton1.Location = New System.Drawing.Point(8, 16)
		Me.RadioButton1.Name = "RadioButton1"
		Me.RadioButton1.TabIndex = 2
		Me.RadioButton1.TabStop = True
		Me.RadioButton1.Text = "Ділянки"
		'
		'RadioButton2
		'
		Me.RadioButton2.Location = New System.Drawing.Point(8, 40)
		Me.RadioButton2.Name = "RadioButton2"
		Me.RadioButton2.TabIndex = 3
		Me.RadioButton2.Text = "Угіддя"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(144, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(120, 16)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Текст для заміни"
		'
		't1
		'
		Me.t1.Location = New System.Drawing.Point(144, 24)
		Me.t1.Name = "t1"
		Me.t1.Size = New System.Drawing.Size(200, 20)
		Me.t1.TabIndex = 2
		Me.t1.Text = ""
		'
		't2
		'
		Me.t2.Location = New System.Drawing.Point(144, 64)
		Me.t2.Name = "t2"
		Me.t2.Size = New System.Drawing.Size(200, 20)
		Me.t2.TabIndex = 4
		Me.t2.Text = ""
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(144, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(120, 16)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Мінятимемо на..."
		'
		'bNo
		'
		Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Image)
		Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bNo.Location = New System.Drawing.Point(136, 120)
		Me.bNo.Name = "bNo"
		Me.bNo.Size = New System.Drawing.Size(96, 24)
		Me.bNo.TabIndex = 8
		Me.bNo.Text = "Відміна"
		'
		'bOk
		'
		Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Image)
		Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.bOk.Location = New System.Drawing.Point(248, 120)
		Me.bOk.Name = "bOk"
		Me.bOk.Size = New System.Drawing.Size(96, 24)
		Me.bOk.TabIndex = 7
		Me.bOk.Text = "Прийняти"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 75)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(48, 16)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "Ключ:"
		'
		'tKey
		'
		Me.tKey.Location = New System.Drawing.Point(48, 72)
		Me.tKey.Name = "tKey"
		Me.tKey.Size = New System.Drawing.Size(52, 20)
		Me.tKey.TabIndex = 10
		Me.tKey.Text = ""
		'
		'frmChange
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(352, 154)
		Me.Controls.Add(Me.bNo)
		Me.Controls.Add(Me.bOk)
		Me.Controls.Add(Me.t2)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.t1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.GroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmChange"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Провести заміну"
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
