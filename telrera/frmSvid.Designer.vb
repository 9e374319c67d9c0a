Partial Class frmSvid
	Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents bNo As System.Windows.Forms.Button
	Friend WithEvents bOk As System.Windows.Forms.Button
	Friend WithEvents tWho As System.Windows.Forms.TextBox
	Friend WithEvents tNum As System.Windows.Forms.TextBox
	Friend WithEvents tDate As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSvid))
        Me.tNum = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tDate = New System.Windows.Forms.TextBox()
        Me.tWho = New System.Windows.Forms.TextBox()
        Me.bNo = New System.Windows.Forms.Button()
        Me.bOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tNum
        '
        Me.tNum.Location = New System.Drawing.Point(104, 8)
        Me.tNum.Name = "tNum"
        Me.tNum.Size = New System.Drawing.Size(112, 20)
        Me.tNum.TabIndex = 0
        Me.tNum.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Номер"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Дата видачі"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Ким видано"
        '
        'tDate
        '
        Me.tDate.Location = New System.Drawing.Point(104, 32)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(112, 20)
        Me.tDate.TabIndex = 8
        Me.tDate.Text = ""
        '
        'tWho
        '
        Me.tWho.AutoSize = False
        Me.tWho.Location = New System.Drawing.Point(104, 56)
        Me.tWho.Multiline = True
        Me.tWho.Name = "tWho"
        Me.tWho.Size = New System.Drawing.Size(280, 40)
        Me.tWho.TabIndex = 11
        Me.tWho.Text = ""
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Bitmap)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(168, 104)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(96, 24)
        Me.bNo.TabIndex = 15
        Me.bNo.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Bitmap)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.Location = New System.Drawing.Point(280, 104)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 14
        Me.bOk.Text = "Прийняти"
        '
        'frmSvid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 135)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.bNo, Me.bOk, Me.tWho, Me.tDate, Me.Label6, Me.Label3, Me.Label1, Me.tNum})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSvid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Свідоцтво про реєстрацію"
        Me.ResumeLayout(False)

    End Sub
End Class
