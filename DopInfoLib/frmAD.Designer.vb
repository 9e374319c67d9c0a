<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAD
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
        Me.Label8 = New System.Windows.Forms.Label
        Me.tAD = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tNp = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tRName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tHouse = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tKorp = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tRoom = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Стартове значення"
        '
        'tAD
        '
        Me.tAD.AutoSize = False
        Me.tAD.Location = New System.Drawing.Point(152, 8)
        Me.tAD.Multiline = True
        Me.tAD.Name = "tAD"
        Me.tAD.Size = New System.Drawing.Size(248, 32)
        Me.tAD.TabIndex = 1
        Me.tAD.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Назва населеного пункту"
        '
        'tNp
        '
        Me.tNp.Location = New System.Drawing.Point(152, 48)
        Me.tNp.Name = "tNp"
        Me.tNp.Size = New System.Drawing.Size(248, 20)
        Me.tNp.TabIndex = 3
        Me.tNp.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Назва проїзду"
        '
        'tRName
        '
        Me.tRName.Location = New System.Drawing.Point(152, 72)
        Me.tRName.Name = "tRName"
        Me.tRName.Size = New System.Drawing.Size(248, 20)
        Me.tRName.TabIndex = 5
        Me.tRName.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(152, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "№ будинку"
        '
        'tHouse
        '
        Me.tHouse.Location = New System.Drawing.Point(152, 112)
        Me.tHouse.Name = "tHouse"
        Me.tHouse.Size = New System.Drawing.Size(80, 20)
        Me.tHouse.TabIndex = 7
        Me.tHouse.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(236, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "№ корпусу"
        '
        'tKorp
        '
        Me.tKorp.Location = New System.Drawing.Point(236, 112)
        Me.tKorp.Name = "tKorp"
        Me.tKorp.Size = New System.Drawing.Size(80, 20)
        Me.tKorp.TabIndex = 9
        Me.tKorp.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(320, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "№ квартири"
        '
        'tRoom
        '
        Me.tRoom.Location = New System.Drawing.Point(320, 112)
        Me.tRoom.Name = "tRoom"
        Me.tRoom.Size = New System.Drawing.Size(80, 20)
        Me.tRoom.TabIndex = 11
        Me.tRoom.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.bOk)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 140)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(392, 48)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(176, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(288, 16)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 0
        Me.bOk.Text = "Прийняти"
        '
        'frmAD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 196)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.tRoom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tKorp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tHouse)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tRName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tNp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tAD)
        Me.Controls.Add(Me.Label8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Адреса ділянки"
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tRoom As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tHouse As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tRName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tAD As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tNp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tKorp As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
End Class
