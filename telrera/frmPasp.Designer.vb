Partial Public Class frmPasp
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tNum As System.Windows.Forms.TextBox
    Friend WithEvents tPType As System.Windows.Forms.TextBox
    Friend WithEvents tSer As System.Windows.Forms.TextBox
    Friend WithEvents tWho As System.Windows.Forms.TextBox
    Friend WithEvents cmbTypeP As System.Windows.Forms.ComboBox
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents bDel As System.Windows.Forms.Button
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents lstVal As System.Windows.Forms.ListView
    Friend WithEvents lValue As System.Windows.Forms.ColumnHeader
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPasp))
        Me.tDate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tPType = New System.Windows.Forms.TextBox()
        Me.tSer = New System.Windows.Forms.TextBox()
        Me.tNum = New System.Windows.Forms.TextBox()
        Me.tWho = New System.Windows.Forms.TextBox()
        Me.cmbTypeP = New System.Windows.Forms.ComboBox()
        Me.bNo = New System.Windows.Forms.Button()
        Me.bOk = New System.Windows.Forms.Button()
        Me.bEdit = New System.Windows.Forms.Button()
        Me.bDel = New System.Windows.Forms.Button()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.lstVal = New System.Windows.Forms.ListView()
        Me.lValue = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'tDate
        '
        Me.tDate.Location = New System.Drawing.Point(104, 8)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(112, 20)
        Me.tDate.TabIndex = 0
        Me.tDate.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Дата видачі"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Тип документу"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Серія Документу"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Номер документу"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Ким видано"
        '
        'tPType
        '
        Me.tPType.Enabled = False
        Me.tPType.Location = New System.Drawing.Point(104, 32)
        Me.tPType.Name = "tPType"
        Me.tPType.Size = New System.Drawing.Size(40, 20)
        Me.tPType.TabIndex = 7
        Me.tPType.Text = ""
        '
        'tSer
        '
        Me.tSer.Location = New System.Drawing.Point(104, 56)
        Me.tSer.Name = "tSer"
        Me.tSer.Size = New System.Drawing.Size(112, 20)
        Me.tSer.TabIndex = 8
        Me.tSer.Text = ""
        '
        'tNum
        '
        Me.tNum.Location = New System.Drawing.Point(104, 80)
        Me.tNum.Name = "tNum"
        Me.tNum.Size = New System.Drawing.Size(112, 20)
        Me.tNum.TabIndex = 9
        Me.tNum.Text = ""
        '
        'tWho
        '
        Me.tWho.Location = New System.Drawing.Point(104, 104)
        Me.tWho.Name = "tWho"
        Me.tWho.Size = New System.Drawing.Size(280, 20)
        Me.tWho.TabIndex = 11
        Me.tWho.Text = ""
        '
        'cmbTypeP
        '
        Me.cmbTypeP.Items.AddRange(New Object() {"внутрішній паспорт громадянина", "паспорт громадянина СРСР з реєстрацією громадянства України", "закордонний паспорт", "свідоцтво про народження", "військовий квиток", "офіцерська книжка"})
        Me.cmbTypeP.Location = New System.Drawing.Point(146, 32)
        Me.cmbTypeP.Name = "cmbTypeP"
        Me.cmbTypeP.Size = New System.Drawing.Size(238, 21)
        Me.cmbTypeP.TabIndex = 12
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Bitmap)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(168, 232)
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
        Me.bOk.Location = New System.Drawing.Point(280, 232)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 14
        Me.bOk.Text = "Прийняти"
        '
        'bEdit
        '
        Me.bEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit.Image = CType(resources.GetObject("bEdit.Image"), System.Drawing.Bitmap)
        Me.bEdit.Location = New System.Drawing.Point(352, 160)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(27, 25)
        Me.bEdit.TabIndex = 44
        '
        'bDel
        '
        Me.bDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDel.Image = CType(resources.GetObject("bDel.Image"), System.Drawing.Bitmap)
        Me.bDel.Location = New System.Drawing.Point(352, 192)
        Me.bDel.Name = "bDel"
        Me.bDel.Size = New System.Drawing.Size(27, 25)
        Me.bDel.TabIndex = 43
        '
        'bAdd
        '
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd.Image = CType(resources.GetObject("bAdd.Image"), System.Drawing.Bitmap)
        Me.bAdd.Location = New System.Drawing.Point(352, 128)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(28, 24)
        Me.bAdd.TabIndex = 42
        '
        'lstVal
        '
        Me.lstVal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lValue})
        Me.lstVal.FullRowSelect = True
        Me.lstVal.HideSelection = False
        Me.lstVal.Location = New System.Drawing.Point(0, 128)
        Me.lstVal.MultiSelect = False
        Me.lstVal.Name = "lstVal"
        Me.lstVal.Size = New System.Drawing.Size(344, 96)
        Me.lstVal.TabIndex = 41
        Me.lstVal.View = System.Windows.Forms.View.Details
        '
        'lValue
        '
        Me.lValue.Text = "Значення"
        Me.lValue.Width = 320
        '
        'frmPasp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 263)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.bEdit, Me.bDel, Me.bAdd, Me.lstVal, Me.bNo, Me.bOk, Me.cmbTypeP, Me.tWho, Me.tNum, Me.tSer, Me.tPType, Me.Label6, Me.Label4, Me.Label3, Me.Label2, Me.Label1, Me.tDate})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPasp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Паспортні дані"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
