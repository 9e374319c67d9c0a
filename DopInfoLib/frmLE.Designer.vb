<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLE
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.tUser = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tUserKode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tRisType = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tRisDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tRisNum = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tRegDate = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tRegNum = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tArea = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rGa = New System.Windows.Forms.RadioButton
        Me.rKvm = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.tEval = New System.Windows.Forms.TextBox
        Me.tEvalN = New System.Windows.Forms.TextBox
        Me.tEvalV = New System.Windows.Forms.TextBox
        Me.tEvalI = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Назва власника"
        '
        'tUser
        '
        Me.tUser.Location = New System.Drawing.Point(176, 8)
        Me.tUser.Name = "tUser"
        Me.tUser.Size = New System.Drawing.Size(248, 20)
        Me.tUser.TabIndex = 1
        Me.tUser.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Код власника"
        '
        'tUserKode
        '
        Me.tUserKode.Location = New System.Drawing.Point(176, 32)
        Me.tUserKode.Name = "tUserKode"
        Me.tUserKode.Size = New System.Drawing.Size(120, 20)
        Me.tUserKode.TabIndex = 3
        Me.tUserKode.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 40)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Код органу виконавчої влади або органу місцевого самоврядування"
        '
        'tRisType
        '
        Me.tRisType.Location = New System.Drawing.Point(176, 56)
        Me.tRisType.Name = "tRisType"
        Me.tRisType.Size = New System.Drawing.Size(120, 20)
        Me.tRisType.TabIndex = 5
        Me.tRisType.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(296, 56)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 20)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "..."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Дата рішення"
        '
        'tRisDate
        '
        Me.tRisDate.Location = New System.Drawing.Point(176, 96)
        Me.tRisDate.Name = "tRisDate"
        Me.tRisDate.Size = New System.Drawing.Size(80, 20)
        Me.tRisDate.TabIndex = 8
        Me.tRisDate.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Номер рішення"
        '
        'tRisNum
        '
        Me.tRisNum.Location = New System.Drawing.Point(176, 120)
        Me.tRisNum.Name = "tRisNum"
        Me.tRisNum.Size = New System.Drawing.Size(120, 20)
        Me.tRisNum.TabIndex = 10
        Me.tRisNum.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Дата реєстрації"
        '
        'tRegDate
        '
        Me.tRegDate.Location = New System.Drawing.Point(176, 144)
        Me.tRegDate.Name = "tRegDate"
        Me.tRegDate.Size = New System.Drawing.Size(80, 20)
        Me.tRegDate.TabIndex = 12
        Me.tRegDate.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Номер реєстрації"
        '
        'tRegNum
        '
        Me.tRegNum.Location = New System.Drawing.Point(176, 168)
        Me.tRegNum.Name = "tRegNum"
        Me.tRegNum.Size = New System.Drawing.Size(120, 20)
        Me.tRegNum.TabIndex = 14
        Me.tRegNum.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 196)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Площа"
        '
        'tArea
        '
        Me.tArea.Location = New System.Drawing.Point(176, 196)
        Me.tArea.Name = "tArea"
        Me.tArea.Size = New System.Drawing.Size(80, 20)
        Me.tArea.TabIndex = 16
        Me.tArea.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rGa)
        Me.GroupBox1.Controls.Add(Me.rKvm)
        Me.GroupBox1.Location = New System.Drawing.Point(264, 184)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 40)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        '
        'rGa
        '
        Me.rGa.Location = New System.Drawing.Point(8, 14)
        Me.rGa.Name = "rGa"
        Me.rGa.Size = New System.Drawing.Size(56, 20)
        Me.rGa.TabIndex = 0
        Me.rGa.Text = "га."
        '
        'rKvm
        '
        Me.rKvm.Location = New System.Drawing.Point(72, 14)
        Me.rKvm.Name = "rKvm"
        Me.rKvm.Size = New System.Drawing.Size(64, 20)
        Me.rKvm.TabIndex = 1
        Me.rKvm.Text = "кв.м"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 16)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Оцінка"
        '
        'tEval
        '
        Me.tEval.Location = New System.Drawing.Point(176, 228)
        Me.tEval.Name = "tEval"
        Me.tEval.Size = New System.Drawing.Size(56, 20)
        Me.tEval.TabIndex = 19
        Me.tEval.Text = ""
        '
        'tEvalN
        '
        Me.tEvalN.Location = New System.Drawing.Point(240, 228)
        Me.tEvalN.Name = "tEvalN"
        Me.tEvalN.Size = New System.Drawing.Size(56, 20)
        Me.tEvalN.TabIndex = 20
        Me.tEvalN.Text = ""
        '
        'tEvalV
        '
        Me.tEvalV.Location = New System.Drawing.Point(304, 228)
        Me.tEvalV.Name = "tEvalV"
        Me.tEvalV.Size = New System.Drawing.Size(56, 20)
        Me.tEvalV.TabIndex = 21
        Me.tEvalV.Text = ""
        '
        'tEvalI
        '
        Me.tEvalI.Location = New System.Drawing.Point(368, 228)
        Me.tEvalI.Name = "tEvalI"
        Me.tEvalI.Size = New System.Drawing.Size(56, 20)
        Me.tEvalI.TabIndex = 22
        Me.tEvalI.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.bOk)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(416, 48)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(200, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(312, 16)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 0
        Me.bOk.Text = "Прийняти"
        '
        'frmLE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 312)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.tEvalI)
        Me.Controls.Add(Me.tEvalV)
        Me.Controls.Add(Me.tEvalN)
        Me.Controls.Add(Me.tEval)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tArea)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tRegNum)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tRegDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tRisNum)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tRisDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.tRisType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tUserKode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tUser)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Оренда земельної ділянки"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tRegNum As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tEval As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents tRegDate As System.Windows.Forms.TextBox
    Friend WithEvents tUser As System.Windows.Forms.TextBox
    Friend WithEvents tUserKode As System.Windows.Forms.TextBox
    Friend WithEvents tRisType As System.Windows.Forms.TextBox
    Friend WithEvents tRisDate As System.Windows.Forms.TextBox
    Friend WithEvents tRisNum As System.Windows.Forms.TextBox
    Friend WithEvents rGa As System.Windows.Forms.RadioButton
    Friend WithEvents rKvm As System.Windows.Forms.RadioButton
    Friend WithEvents tEvalN As System.Windows.Forms.TextBox
    Friend WithEvents tEvalV As System.Windows.Forms.TextBox
    Friend WithEvents tEvalI As System.Windows.Forms.TextBox
    Friend WithEvents tArea As System.Windows.Forms.TextBox
End Class
