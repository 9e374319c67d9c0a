Partial Class frmLM
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Post As System.Windows.Forms.RadioButton
    Friend WithEvents Strok As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Sud As System.Windows.Forms.RadioButton
    Friend WithEvents Dog As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tKode As System.Windows.Forms.TextBox
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    Friend WithEvents tRegNum As System.Windows.Forms.TextBox
    Friend WithEvents tIdent As System.Windows.Forms.TextBox
    Friend WithEvents tEval As System.Windows.Forms.TextBox

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tKode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tRegNum = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tIdent = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tEval = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Post = New System.Windows.Forms.RadioButton
        Me.Strok = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Dog = New System.Windows.Forms.RadioButton
        Me.Sud = New System.Windows.Forms.RadioButton
        Me.bOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tKode)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.tDate)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.tRegNum)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.tIdent)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.tEval)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(304, 144)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Код"
        '
        'tKode
        '
        Me.tKode.Location = New System.Drawing.Point(144, 18)
        Me.tKode.Name = "tKode"
        Me.tKode.Size = New System.Drawing.Size(120, 20)
        Me.tKode.TabIndex = 1
        Me.tKode.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Дата"
        '
        'tDate
        '
        Me.tDate.Location = New System.Drawing.Point(144, 42)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(120, 20)
        Me.tDate.TabIndex = 3
        Me.tDate.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Номер реєстрації"
        '
        'tRegNum
        '
        Me.tRegNum.Location = New System.Drawing.Point(144, 66)
        Me.tRegNum.Name = "tRegNum"
        Me.tRegNum.Size = New System.Drawing.Size(120, 20)
        Me.tRegNum.TabIndex = 5
        Me.tRegNum.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Ідентифікатор"
        '
        'tIdent
        '
        Me.tIdent.Location = New System.Drawing.Point(144, 90)
        Me.tIdent.Name = "tIdent"
        Me.tIdent.Size = New System.Drawing.Size(120, 20)
        Me.tIdent.TabIndex = 7
        Me.tIdent.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Оцінка"
        '
        'tEval
        '
        Me.tEval.Location = New System.Drawing.Point(144, 114)
        Me.tEval.Name = "tEval"
        Me.tEval.Size = New System.Drawing.Size(120, 20)
        Me.tEval.TabIndex = 9
        Me.tEval.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Post)
        Me.GroupBox1.Controls.Add(Me.Strok)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 148)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(148, 44)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Тип"
        '
        'Post
        '
        Me.Post.Location = New System.Drawing.Point(16, 16)
        Me.Post.Name = "Post"
        Me.Post.Size = New System.Drawing.Size(56, 20)
        Me.Post.TabIndex = 0
        Me.Post.Text = "П"
        '
        'Strok
        '
        Me.Strok.Location = New System.Drawing.Point(80, 16)
        Me.Strok.Name = "Strok"
        Me.Strok.Size = New System.Drawing.Size(56, 20)
        Me.Strok.TabIndex = 1
        Me.Strok.Text = "С"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Dog)
        Me.GroupBox2.Controls.Add(Me.Sud)
        Me.GroupBox2.Location = New System.Drawing.Point(164, 148)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(148, 44)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Підстава"
        '
        'Dog
        '
        Me.Dog.Location = New System.Drawing.Point(16, 16)
        Me.Dog.Name = "Dog"
        Me.Dog.Size = New System.Drawing.Size(56, 20)
        Me.Dog.TabIndex = 0
        Me.Dog.Text = "Д"
        '
        'Sud
        '
        Me.Sud.Location = New System.Drawing.Point(80, 16)
        Me.Sud.Name = "Sud"
        Me.Sud.Size = New System.Drawing.Size(56, 20)
        Me.Sud.TabIndex = 1
        Me.Sud.Text = "Р"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(216, 200)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 3
        Me.bOk.Text = "Прийняти"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(112, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Відміна"
        '
        'frmLM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(320, 232)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Сервітути"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
