<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPidst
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tRadaKode As System.Windows.Forms.TextBox
    Friend WithEvents cmbTypeR As System.Windows.Forms.ComboBox
    Friend WithEvents bR As System.Windows.Forms.Button
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tRType As System.Windows.Forms.TextBox
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    Friend WithEvents tNum As System.Windows.Forms.TextBox
    Friend WithEvents tSes As System.Windows.Forms.TextBox
    Friend WithEvents tSkl As System.Windows.Forms.TextBox

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Можно модифицировать процедуру, используя конструктор форм Windows Forms.  
    'Не изменяйте процедуру в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPidst))
        Me.tRadaKode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tRType = New System.Windows.Forms.TextBox
        Me.tDate = New System.Windows.Forms.TextBox
        Me.tNum = New System.Windows.Forms.TextBox
        Me.tSes = New System.Windows.Forms.TextBox
        Me.tSkl = New System.Windows.Forms.TextBox
        Me.cmbTypeR = New System.Windows.Forms.ComboBox
        Me.bR = New System.Windows.Forms.Button
        Me.bNo = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tRadaKode
        '
        Me.tRadaKode.Enabled = False
        Me.tRadaKode.Location = New System.Drawing.Point(104, 8)
        Me.tRadaKode.Name = "tRadaKode"
        Me.tRadaKode.Size = New System.Drawing.Size(112, 20)
        Me.tRadaKode.TabIndex = 0
        Me.tRadaKode.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Код ради"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Тип рішення"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Дата рішення"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Номер рішення"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Номер сесії"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Скликання"
        '
        'tRType
        '
        Me.tRType.Enabled = False
        Me.tRType.Location = New System.Drawing.Point(104, 32)
        Me.tRType.Name = "tRType"
        Me.tRType.Size = New System.Drawing.Size(40, 20)
        Me.tRType.TabIndex = 7
        Me.tRType.Text = ""
        '
        'tDate
        '
        Me.tDate.Location = New System.Drawing.Point(104, 56)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(112, 20)
        Me.tDate.TabIndex = 8
        Me.tDate.Text = ""
        '
        'tNum
        '
        Me.tNum.Location = New System.Drawing.Point(104, 80)
        Me.tNum.Name = "tNum"
        Me.tNum.Size = New System.Drawing.Size(112, 20)
        Me.tNum.TabIndex = 9
        Me.tNum.Text = ""
        '
        'tSes
        '
        Me.tSes.Location = New System.Drawing.Point(104, 104)
        Me.tSes.Name = "tSes"
        Me.tSes.Size = New System.Drawing.Size(40, 20)
        Me.tSes.TabIndex = 10
        Me.tSes.Text = "0"
        '
        'tSkl
        '
        Me.tSkl.Location = New System.Drawing.Point(104, 128)
        Me.tSkl.Name = "tSkl"
        Me.tSkl.Size = New System.Drawing.Size(40, 20)
        Me.tSkl.TabIndex = 11
        Me.tSkl.Text = "0"
        '
        'cmbTypeR
        '
        Me.cmbTypeR.Items.AddRange(New Object() {"рішення сесії місцевої ради", "рішення виконкому місцевої ради"})
        Me.cmbTypeR.Location = New System.Drawing.Point(146, 32)
        Me.cmbTypeR.Name = "cmbTypeR"
        Me.cmbTypeR.Size = New System.Drawing.Size(238, 21)
        Me.cmbTypeR.TabIndex = 12
        '
        'bR
        '
        Me.bR.Location = New System.Drawing.Point(221, 8)
        Me.bR.Name = "bR"
        Me.bR.Size = New System.Drawing.Size(27, 20)
        Me.bR.TabIndex = 13
        Me.bR.Text = "..."
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Bitmap)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(168, 120)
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
        Me.bOk.Location = New System.Drawing.Point(280, 120)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 14
        Me.bOk.Text = "Прийняти"
        '
        'frmPidst
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 149)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.bNo, Me.bOk, Me.bR, Me.cmbTypeR, Me.tSkl, Me.tSes, Me.tNum, Me.tDate, Me.tRType, Me.Label6, Me.Label5, Me.Label4, Me.Label3, Me.Label2, Me.Label1, Me.tRadaKode})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPidst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Підстава надання"
        Me.ResumeLayout(False)

    End Sub

End Class
