Partial Class frmTxtChange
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
    Friend WithEvents tVal As System.Windows.Forms.TextBox
    Friend WithEvents lKey As System.Windows.Forms.Label
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bLine As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTxtChange))
        Me.tVal = New System.Windows.Forms.TextBox
        Me.lKey = New System.Windows.Forms.Label
        Me.bOk = New System.Windows.Forms.Button
        Me.bNo = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.bLine = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tVal
        '
        Me.tVal.AutoSize = False
        Me.tVal.Location = New System.Drawing.Point(0, 48)
        Me.tVal.Multiline = True
        Me.tVal.Name = "tVal"
        Me.tVal.Size = New System.Drawing.Size(368, 40)
        Me.tVal.TabIndex = 0
        Me.tVal.Text = ""
        '
        'lKey
        '
        Me.lKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lKey.ForeColor = System.Drawing.Color.DarkRed
        Me.lKey.Name = "lKey"
        Me.lKey.Size = New System.Drawing.Size(224, 16)
        Me.lKey.TabIndex = 1
        Me.lKey.Text = "Label1"
        '
        'bOk
        '
        Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Image)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.Location = New System.Drawing.Point(291, 96)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 2
        Me.bOk.Text = "Прийняти"
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Image)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(179, 96)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(96, 24)
        Me.bNo.TabIndex = 3
        Me.bNo.Text = "Відміна"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 32)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'bLine
        '
        Me.bLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.bLine.ForeColor = System.Drawing.Color.MediumBlue
        Me.bLine.Location = New System.Drawing.Point(374, 48)
        Me.bLine.Name = "bLine"
        Me.bLine.Size = New System.Drawing.Size(16, 19)
        Me.bLine.TabIndex = 5
        Me.bLine.Text = "|"
        '
        'frmTxtChange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(394, 127)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.bLine, Me.Label1, Me.bNo, Me.bOk, Me.lKey, Me.tVal})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTxtChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Редагувати значення ключа"
        Me.ResumeLayout(False)

    End Sub
End Class
