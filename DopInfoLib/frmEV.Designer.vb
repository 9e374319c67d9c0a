<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEV
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents pt2 As System.Windows.Forms.RadioButton
    Friend WithEvents pt1 As System.Windows.Forms.RadioButton
    Friend WithEvents tRegtDate As System.Windows.Forms.TextBox
    Friend WithEvents tRegNum As System.Windows.Forms.TextBox
    Friend WithEvents pr2 As System.Windows.Forms.RadioButton
    Friend WithEvents pr1 As System.Windows.Forms.RadioButton
    Friend WithEvents tPart As System.Windows.Forms.TextBox
    Friend WithEvents tStartDate As System.Windows.Forms.TextBox
    Friend WithEvents tEndDate As System.Windows.Forms.TextBox

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pt1 = New System.Windows.Forms.RadioButton
        Me.pt2 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.tRegtDate = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tRegNum = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.pr1 = New System.Windows.Forms.RadioButton
        Me.pr2 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.tPart = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tStartDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tEndDate = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pt1)
        Me.GroupBox1.Controls.Add(Me.pt2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 40)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'pt1
        '
        Me.pt1.Location = New System.Drawing.Point(8, 14)
        Me.pt1.Name = "pt1"
        Me.pt1.Size = New System.Drawing.Size(48, 20)
        Me.pt1.TabIndex = 0
        Me.pt1.Text = "З"
        '
        'pt2
        '
        Me.pt2.Location = New System.Drawing.Point(64, 14)
        Me.pt2.Name = "pt2"
        Me.pt2.Size = New System.Drawing.Size(48, 20)
        Me.pt2.TabIndex = 1
        Me.pt2.Text = "Р"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Дата реєстрації"
        '
        'tRegtDate
        '
        Me.tRegtDate.Location = New System.Drawing.Point(136, 48)
        Me.tRegtDate.Name = "tRegtDate"
        Me.tRegtDate.Size = New System.Drawing.Size(120, 20)
        Me.tRegtDate.TabIndex = 2
        Me.tRegtDate.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Номер реєстрації"
        '
        'tRegNum
        '
        Me.tRegNum.Location = New System.Drawing.Point(136, 72)
        Me.tRegNum.Name = "tRegNum"
        Me.tRegNum.Size = New System.Drawing.Size(120, 20)
        Me.tRegNum.TabIndex = 4
        Me.tRegNum.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pr1)
        Me.GroupBox2.Controls.Add(Me.pr2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(248, 40)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'pr1
        '
        Me.pr1.Location = New System.Drawing.Point(8, 14)
        Me.pr1.Name = "pr1"
        Me.pr1.Size = New System.Drawing.Size(48, 20)
        Me.pr1.TabIndex = 0
        Me.pr1.Text = "З"
        '
        'pr2
        '
        Me.pr2.Location = New System.Drawing.Point(64, 14)
        Me.pr2.Name = "pr2"
        Me.pr2.Size = New System.Drawing.Size(48, 20)
        Me.pr2.TabIndex = 1
        Me.pr2.Text = "М"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Частка"
        '
        'tPart
        '
        Me.tPart.Location = New System.Drawing.Point(136, 144)
        Me.tPart.Name = "tPart"
        Me.tPart.Size = New System.Drawing.Size(120, 20)
        Me.tPart.TabIndex = 7
        Me.tPart.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Дата початку"
        '
        'tStartDate
        '
        Me.tStartDate.Location = New System.Drawing.Point(136, 168)
        Me.tStartDate.Name = "tStartDate"
        Me.tStartDate.Size = New System.Drawing.Size(120, 20)
        Me.tStartDate.TabIndex = 9
        Me.tStartDate.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Дата закінчення"
        '
        'tEndDate
        '
        Me.tEndDate.Location = New System.Drawing.Point(136, 192)
        Me.tEndDate.Name = "tEndDate"
        Me.tEndDate.Size = New System.Drawing.Size(120, 20)
        Me.tEndDate.TabIndex = 11
        Me.tEndDate.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.bOk)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(32, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(144, 16)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 0
        Me.bOk.Text = "Прийняти"
        '
        'frmEV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(264, 272)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.tEndDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tStartDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tPart)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tRegNum)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tRegtDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Відомості про пільги щодо плати за землю"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
