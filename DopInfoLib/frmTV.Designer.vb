Partial Class frmTV
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.t1 = New System.Windows.Forms.RadioButton
        Me.t2 = New System.Windows.Forms.RadioButton
        Me.lstVal = New System.Windows.Forms.ListView
        Me.lValue = New System.Windows.Forms.ColumnHeader
        Me.bAdd = New System.Windows.Forms.Button
        Me.bEdit = New System.Windows.Forms.Button
        Me.bDel = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.t1)
        Me.GroupBox2.Controls.Add(Me.t2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 48)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Тип власника"
        '
        't1
        '
        Me.t1.Checked = True
        Me.t1.Location = New System.Drawing.Point(16, 18)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(64, 20)
        Me.t1.TabIndex = 0
        Me.t1.TabStop = True
        Me.t1.Text = "Ф"
        '
        't2
        '
        Me.t2.Location = New System.Drawing.Point(96, 18)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(64, 20)
        Me.t2.TabIndex = 1
        Me.t2.Text = "Ю"
        '
        'lstVal
        '
        Me.lstVal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lValue})
        Me.lstVal.FullRowSelect = True
        Me.lstVal.HideSelection = False
        Me.lstVal.Location = New System.Drawing.Point(8, 56)
        Me.lstVal.MultiSelect = False
        Me.lstVal.Name = "lstVal"
        Me.lstVal.Size = New System.Drawing.Size(200, 120)
        Me.lstVal.TabIndex = 1
        Me.lstVal.View = System.Windows.Forms.View.Details
        '
        'lValue
        '
        Me.lValue.Text = "Значення"
        Me.lValue.Width = 180
        '
        'bAdd
        '
        Me.bAdd.Location = New System.Drawing.Point(216, 20)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(96, 24)
        Me.bAdd.TabIndex = 2
        Me.bAdd.Text = "Додати"
        '
        'bEdit
        '
        Me.bEdit.Location = New System.Drawing.Point(216, 56)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(96, 24)
        Me.bEdit.TabIndex = 3
        Me.bEdit.Text = "Редагувати"
        '
        'bDel
        '
        Me.bDel.Location = New System.Drawing.Point(216, 88)
        Me.bDel.Name = "bDel"
        Me.bDel.Size = New System.Drawing.Size(96, 24)
        Me.bDel.TabIndex = 4
        Me.bDel.Text = "Видалити"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(216, 184)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 5
        Me.bOk.Text = "Прийняти"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(112, 184)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Відміна"
        '
        'frmTV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(320, 216)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.bDel)
        Me.Controls.Add(Me.bEdit)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.lstVal)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Тип власника"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents bDel As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lstVal As System.Windows.Forms.ListView
    Friend WithEvents lValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents t2 As System.Windows.Forms.RadioButton
    Friend WithEvents t1 As System.Windows.Forms.RadioButton

#End Region

End Class
