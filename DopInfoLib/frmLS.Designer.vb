<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLS
    Inherits System.Windows.Forms.Form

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
        Me.Label1 = New System.Windows.Forms.Label
        Me.tKode = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.lstVal = New System.Windows.Forms.ListView
        Me.lValue = New System.Windows.Forms.ColumnHeader
        Me.bAdd = New System.Windows.Forms.Button
        Me.bDel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Zakon = New System.Windows.Forms.RadioButton
        Me.Dog = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tTermin = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tDate = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tNum = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tIdent = New System.Windows.Forms.TextBox
        Me.bOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Код"
        '
        'tKode
        '
        Me.tKode.Location = New System.Drawing.Point(56, 8)
        Me.tKode.Name = "tKode"
        Me.tKode.Size = New System.Drawing.Size(120, 20)
        Me.tKode.TabIndex = 1
        Me.tKode.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(180, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 20)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "..."
        '
        'lstVal
        '
        Me.lstVal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lValue})
        Me.lstVal.FullRowSelect = True
        Me.lstVal.HideSelection = False
        Me.lstVal.Location = New System.Drawing.Point(8, 36)
        Me.lstVal.MultiSelect = False
        Me.lstVal.Name = "lstVal"
        Me.lstVal.Size = New System.Drawing.Size(288, 88)
        Me.lstVal.TabIndex = 3
        Me.lstVal.View = System.Windows.Forms.View.Details
        '
        'lValue
        '
        Me.lValue.Text = "Значення"
        Me.lValue.Width = 268
        '
        'bAdd
        '
        Me.bAdd.Location = New System.Drawing.Point(304, 36)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(96, 24)
        Me.bAdd.TabIndex = 4
        Me.bAdd.Text = "Додати"
        '
        'bDel
        '
        Me.bDel.Location = New System.Drawing.Point(304, 68)
        Me.bDel.Name = "bDel"
        Me.bDel.Size = New System.Drawing.Size(96, 24)
        Me.bDel.TabIndex = 5
        Me.bDel.Text = "Видалити"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Zakon)
        Me.GroupBox1.Controls.Add(Me.Dog)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 44)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Тип"
        '
        'Zakon
        '
        Me.Zakon.Location = New System.Drawing.Point(16, 16)
        Me.Zakon.Name = "Zakon"
        Me.Zakon.Size = New System.Drawing.Size(64, 20)
        Me.Zakon.TabIndex = 0
        Me.Zakon.Text = "З"
        '
        'Dog
        '
        Me.Dog.Location = New System.Drawing.Point(96, 16)
        Me.Dog.Name = "Dog"
        Me.Dog.Size = New System.Drawing.Size(64, 20)
        Me.Dog.TabIndex = 1
        Me.Dog.Text = "Д"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.tTermin)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.tDate)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.tNum)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.tIdent)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(384, 120)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Термін"
        '
        'tTermin
        '
        Me.tTermin.Location = New System.Drawing.Point(144, 18)
        Me.tTermin.Name = "tTermin"
        Me.tTermin.Size = New System.Drawing.Size(120, 20)
        Me.tTermin.TabIndex = 1
        Me.tTermin.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Дата"
        '
        'tDate
        '
        Me.tDate.Location = New System.Drawing.Point(144, 42)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(120, 20)
        Me.tDate.TabIndex = 3
        Me.tDate.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Номер"
        '
        'tNum
        '
        Me.tNum.Location = New System.Drawing.Point(144, 66)
        Me.tNum.Name = "tNum"
        Me.tNum.Size = New System.Drawing.Size(120, 20)
        Me.tNum.TabIndex = 5
        Me.tNum.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Ідентифікатор"
        '
        'tIdent
        '
        Me.tIdent.Location = New System.Drawing.Point(144, 90)
        Me.tIdent.Name = "tIdent"
        Me.tIdent.Size = New System.Drawing.Size(120, 20)
        Me.tIdent.TabIndex = 7
        Me.tIdent.Text = ""
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(296, 304)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 8
        Me.bOk.Text = "Прийняти"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(192, 304)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Відміна"
        '
        'frmLS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 336)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bDel)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.lstVal)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.tKode)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Обмеження"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Dog As System.Windows.Forms.RadioButton
    Friend WithEvents tKode As System.Windows.Forms.TextBox
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tIdent As System.Windows.Forms.TextBox
    Friend WithEvents lstVal As System.Windows.Forms.ListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents bDel As System.Windows.Forms.Button
    Friend WithEvents Zakon As System.Windows.Forms.RadioButton
    Friend WithEvents tNum As System.Windows.Forms.TextBox
    Friend WithEvents tTermin As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
End Class
