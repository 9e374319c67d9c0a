<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTerra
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

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstObl As System.Windows.Forms.ListView
    Friend WithEvents cName As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstReg As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lstRada As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lstSelo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTerra))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstObl = New System.Windows.Forms.ListView
        Me.cName = New System.Windows.Forms.ColumnHeader
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstReg = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lstRada = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.bNo = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lstSelo = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstObl})
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 152)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Область"
        '
        'lstObl
        '
        Me.lstObl.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cName})
        Me.lstObl.FullRowSelect = True
        Me.lstObl.HideSelection = False
        Me.lstObl.Location = New System.Drawing.Point(8, 16)
        Me.lstObl.MultiSelect = False
        Me.lstObl.Name = "lstObl"
        Me.lstObl.Size = New System.Drawing.Size(280, 128)
        Me.lstObl.TabIndex = 1
        Me.lstObl.View = System.Windows.Forms.View.Details
        '
        'cName
        '
        Me.cName.Text = "Назва"
        Me.cName.Width = 250
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstReg})
        Me.GroupBox2.Location = New System.Drawing.Point(0, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(296, 264)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Район"
        '
        'lstReg
        '
        Me.lstReg.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstReg.FullRowSelect = True
        Me.lstReg.HideSelection = False
        Me.lstReg.Location = New System.Drawing.Point(8, 16)
        Me.lstReg.MultiSelect = False
        Me.lstReg.Name = "lstReg"
        Me.lstReg.Size = New System.Drawing.Size(280, 240)
        Me.lstReg.TabIndex = 1
        Me.lstReg.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Назва"
        Me.ColumnHeader1.Width = 250
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstRada})
        Me.GroupBox3.Location = New System.Drawing.Point(301, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(240, 280)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Рада"
        '
        'lstRada
        '
        Me.lstRada.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lstRada.FullRowSelect = True
        Me.lstRada.HideSelection = False
        Me.lstRada.Location = New System.Drawing.Point(8, 16)
        Me.lstRada.MultiSelect = False
        Me.lstRada.Name = "lstRada"
        Me.lstRada.Size = New System.Drawing.Size(224, 256)
        Me.lstRada.TabIndex = 1
        Me.lstRada.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Назва"
        Me.ColumnHeader2.Width = 200
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Bitmap)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(304, 384)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(96, 24)
        Me.bNo.TabIndex = 8
        Me.bNo.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Bitmap)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.Location = New System.Drawing.Point(440, 384)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 7
        Me.bOk.Text = "Прийняти"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstSelo})
        Me.GroupBox4.Location = New System.Drawing.Point(301, 280)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(240, 96)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Населений пункт"
        '
        'lstSelo
        '
        Me.lstSelo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lstSelo.FullRowSelect = True
        Me.lstSelo.HideSelection = False
        Me.lstSelo.Location = New System.Drawing.Point(8, 16)
        Me.lstSelo.MultiSelect = False
        Me.lstSelo.Name = "lstSelo"
        Me.lstSelo.Size = New System.Drawing.Size(224, 72)
        Me.lstSelo.TabIndex = 1
        Me.lstSelo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Назва"
        Me.ColumnHeader3.Width = 200
        '
        'frmTerra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(546, 415)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox4, Me.bNo, Me.bOk, Me.GroupBox3, Me.GroupBox2, Me.GroupBox1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTerra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Визначіть територію"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
