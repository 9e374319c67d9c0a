<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPP
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tCountryKode = New System.Windows.Forms.TextBox
        Me.bR = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tKode = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.tNum = New System.Windows.Forms.TextBox
        Me.lstVal = New System.Windows.Forms.ListView
        Me.lValue = New System.Windows.Forms.ColumnHeader
        Me.bAdd = New System.Windows.Forms.Button
        Me.bEdit = New System.Windows.Forms.Button
        Me.bDel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.tStart = New System.Windows.Forms.TextBox
        Me.bOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.tCountryKode)
        Me.GroupBox3.Controls.Add(Me.bR)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tKode)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.tNum)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(392, 96)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Код Країни"
        '
        'tCountryKode
        '
        Me.tCountryKode.Location = New System.Drawing.Point(144, 18)
        Me.tCountryKode.Name = "tCountryKode"
        Me.tCountryKode.Size = New System.Drawing.Size(120, 20)
        Me.tCountryKode.TabIndex = 1
        Me.tCountryKode.Text = ""
        '
        'bR
        '
        Me.bR.Location = New System.Drawing.Point(268, 18)
        Me.bR.Name = "bR"
        Me.bR.Size = New System.Drawing.Size(27, 20)
        Me.bR.TabIndex = 2
        Me.bR.Text = "..."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Код документа"
        '
        'tKode
        '
        Me.tKode.Location = New System.Drawing.Point(144, 42)
        Me.tKode.Name = "tKode"
        Me.tKode.Size = New System.Drawing.Size(120, 20)
        Me.tKode.TabIndex = 4
        Me.tKode.Text = ""
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(268, 42)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 20)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "..."
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Серія, номер документа"
        '
        'tNum
        '
        Me.tNum.Location = New System.Drawing.Point(144, 66)
        Me.tNum.Name = "tNum"
        Me.tNum.Size = New System.Drawing.Size(120, 20)
        Me.tNum.TabIndex = 7
        Me.tNum.Text = ""
        '
        'lstVal
        '
        Me.lstVal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lValue})
        Me.lstVal.FullRowSelect = True
        Me.lstVal.HideSelection = False
        Me.lstVal.Location = New System.Drawing.Point(8, 104)
        Me.lstVal.MultiSelect = False
        Me.lstVal.Name = "lstVal"
        Me.lstVal.Size = New System.Drawing.Size(288, 96)
        Me.lstVal.TabIndex = 1
        Me.lstVal.View = System.Windows.Forms.View.Details
        '
        'lValue
        '
        Me.lValue.Text = "Значення"
        Me.lValue.Width = 268
        '
        'bAdd
        '
        Me.bAdd.Location = New System.Drawing.Point(304, 104)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(96, 24)
        Me.bAdd.TabIndex = 2
        Me.bAdd.Text = "Додати"
        '
        'bEdit
        '
        Me.bEdit.Location = New System.Drawing.Point(304, 136)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(96, 24)
        Me.bEdit.TabIndex = 3
        Me.bEdit.Text = "Редагувати"
        '
        'bDel
        '
        Me.bDel.Location = New System.Drawing.Point(304, 168)
        Me.bDel.Name = "bDel"
        Me.bDel.Size = New System.Drawing.Size(96, 24)
        Me.bDel.TabIndex = 4
        Me.bDel.Text = "Видалити"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 210)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Стартове значення"
        '
        'tStart
        '
        Me.tStart.Location = New System.Drawing.Point(120, 208)
        Me.tStart.Name = "tStart"
        Me.tStart.Size = New System.Drawing.Size(280, 20)
        Me.tStart.TabIndex = 6
        Me.tStart.Text = ""
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(304, 240)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 7
        Me.bOk.Text = "Прийняти"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(200, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Відміна"
        '
        'frmPP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 272)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.tStart)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bDel)
        Me.Controls.Add(Me.bEdit)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.lstVal)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Паспортні дані власника"
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tCountryKode As System.Windows.Forms.TextBox
    Friend WithEvents bR As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tNum As System.Windows.Forms.TextBox
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents bDel As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents lstVal As System.Windows.Forms.ListView
    Friend WithEvents lValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tKode As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tStart As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
