Partial Class frmPage
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPage))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.bNo = New System.Windows.Forms.Button
        Me.chAdr = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bOk = New System.Windows.Forms.Button
        Me.rbNew = New System.Windows.Forms.RadioButton
        Me.rbAdd = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.bNo)
        Me.Panel1.Controls.Add(Me.chAdr)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.bOk)
        Me.Panel1.Controls.Add(Me.rbNew)
        Me.Panel1.Controls.Add(Me.rbAdd)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(264, 88)
        Me.Panel1.TabIndex = 1
        '
        'bNo
        '
        Me.bNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Image)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bNo.Location = New System.Drawing.Point(148, 20)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(112, 24)
        Me.bNo.TabIndex = 18
        Me.bNo.Text = "Відміна"
        '
        'chAdr
        '
        Me.chAdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chAdr.Location = New System.Drawing.Point(16, 64)
        Me.chAdr.Name = "chAdr"
        Me.chAdr.Size = New System.Drawing.Size(128, 16)
        Me.chAdr.TabIndex = 8
        Me.chAdr.Text = "Обробляти адреси"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(72, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "ВИБЕРІТЬ КОДОВУ СТОРІНКУ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bOk
        '
        Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Image)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.Location = New System.Drawing.Point(148, 56)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(112, 24)
        Me.bOk.TabIndex = 6
        Me.bOk.Text = "Продовжити"
        '
        'rbNew
        '
        Me.rbNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbNew.Location = New System.Drawing.Point(16, 40)
        Me.rbNew.Name = "rbNew"
        Me.rbNew.Size = New System.Drawing.Size(92, 16)
        Me.rbNew.TabIndex = 2
        Me.rbNew.Text = "WIN (1251)"
        '
        'rbAdd
        '
        Me.rbAdd.Checked = True
        Me.rbAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbAdd.Location = New System.Drawing.Point(16, 16)
        Me.rbAdd.Name = "rbAdd"
        Me.rbAdd.Size = New System.Drawing.Size(96, 16)
        Me.rbAdd.TabIndex = 1
        Me.rbAdd.TabStop = True
        Me.rbAdd.Text = "DOS (866)"
        '
        'frmPage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.bNo
        Me.ClientSize = New System.Drawing.Size(264, 88)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbAdd As System.Windows.Forms.RadioButton
    Friend WithEvents rbNew As System.Windows.Forms.RadioButton
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chAdr As System.Windows.Forms.CheckBox
    Friend WithEvents bNo As System.Windows.Forms.Button
End Class
