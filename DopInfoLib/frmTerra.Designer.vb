<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTerra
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstObl As System.Windows.Forms.ListView
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cName As System.Windows.Forms.ColumnHeader
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents lstReg As System.Windows.Forms.ListView

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstObl = New System.Windows.Forms.ListView
        Me.cName = New System.Windows.Forms.ColumnHeader
        Me.bOk = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstReg = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.bNo = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstObl)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 208)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Область:"
        '
        'lstObl
        '
        Me.lstObl.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cName})
        Me.lstObl.Location = New System.Drawing.Point(8, 24)
        Me.lstObl.Name = "lstObl"
        Me.lstObl.Size = New System.Drawing.Size(198, 170)
        Me.lstObl.TabIndex = 2
        Me.lstObl.UseCompatibleStateImageBehavior = False
        Me.lstObl.View = System.Windows.Forms.View.Details
        '
        'cName
        '
        Me.cName.Text = "Название"
        Me.cName.Width = 190
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(424, 248)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(64, 24)
        Me.bOk.TabIndex = 1
        Me.bOk.Text = "Ок"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstReg)
        Me.GroupBox2.Location = New System.Drawing.Point(240, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 208)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Район:"
        '
        'lstReg
        '
        Me.lstReg.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstReg.Location = New System.Drawing.Point(8, 24)
        Me.lstReg.Name = "lstReg"
        Me.lstReg.Size = New System.Drawing.Size(240, 176)
        Me.lstReg.TabIndex = 2
        Me.lstReg.UseCompatibleStateImageBehavior = False
        Me.lstReg.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Название"
        Me.ColumnHeader1.Width = 220
        '
        'bNo
        '
        Me.bNo.Location = New System.Drawing.Point(336, 248)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(64, 24)
        Me.bNo.TabIndex = 2
        Me.bNo.Text = "Отмена"
        '
        'frmTerra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(498, 277)
        Me.Controls.Add(Me.bNo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmTerra"
        Me.Text = "Выбор территориального соотношения"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
