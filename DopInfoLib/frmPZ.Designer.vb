<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPZ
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tSes = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tNumBl = New System.Windows.Forms.TextBox
        Me.bOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tKode)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.tDate)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.tSes)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.tNumBl)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(304, 120)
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
        Me.Label1.Text = "Код підстави надання"
        '
        'tKode
        '
        Me.tKode.Location = New System.Drawing.Point(144, 18)
        Me.tKode.Name = "tKode"
        Me.tKode.Size = New System.Drawing.Size(120, 20)
        Me.tKode.TabIndex = 1
        Me.tKode.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(268, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 20)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "..."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Дата"
        '
        'tDate
        '
        Me.tDate.Location = New System.Drawing.Point(144, 42)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(120, 20)
        Me.tDate.TabIndex = 4
        Me.tDate.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Номер сесії"
        '
        'tSes
        '
        Me.tSes.Location = New System.Drawing.Point(144, 66)
        Me.tSes.Name = "tSes"
        Me.tSes.Size = New System.Drawing.Size(120, 20)
        Me.tSes.TabIndex = 6
        Me.tSes.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Номер"
        '
        'tNumBl
        '
        Me.tNumBl.Location = New System.Drawing.Point(144, 90)
        Me.tNumBl.Name = "tNumBl"
        Me.tNumBl.Size = New System.Drawing.Size(120, 20)
        Me.tNumBl.TabIndex = 8
        Me.tNumBl.Text = ""
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(216, 128)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 1
        Me.bOk.Text = "Прийняти"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(112, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Відміна"
        '
        'frmPZ
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(320, 160)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Підстава надання"
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tSes As System.Windows.Forms.TextBox
    Friend WithEvents tNumBl As System.Windows.Forms.TextBox
    Friend WithEvents tKode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
