<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCmb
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
        Me.bNo = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.lstKls = New System.Windows.Forms.ListView
        Me.cCode = New System.Windows.Forms.ColumnHeader
        Me.cDesk = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'bNo
        '
        Me.bNo.Location = New System.Drawing.Point(136, 200)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(96, 24)
        Me.bNo.TabIndex = 2
        Me.bNo.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(248, 200)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 1
        Me.bOk.Text = "Прийняти"
        '
        'lstKls
        '
        Me.lstKls.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cCode, Me.cDesk})
        Me.lstKls.FullRowSelect = True
        Me.lstKls.HideSelection = False
        Me.lstKls.Location = New System.Drawing.Point(0, 0)
        Me.lstKls.MultiSelect = False
        Me.lstKls.Name = "lstKls"
        Me.lstKls.Size = New System.Drawing.Size(344, 192)
        Me.lstKls.TabIndex = 0
        Me.lstKls.View = System.Windows.Forms.View.Details
        '
        'cCode
        '
        Me.cCode.Text = "Код"
        Me.cCode.Width = 46
        '
        'cDesk
        '
        Me.cDesk.Text = "Пояснення"
        Me.cDesk.Width = 278
        '
        'frmCmb
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 232)
        Me.Controls.Add(Me.lstKls)
        Me.Controls.Add(Me.bNo)
        Me.Controls.Add(Me.bOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCmb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Редагувати значення ключа"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents lstKls As System.Windows.Forms.ListView
    Friend WithEvents cCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents cDesk As System.Windows.Forms.ColumnHeader
End Class
