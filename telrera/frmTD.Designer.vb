<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tOrgan As System.Windows.Forms.TextBox
    Friend WithEvents tDType As System.Windows.Forms.TextBox
    Friend WithEvents tVuk As System.Windows.Forms.TextBox
    Friend WithEvents cmbTypeD As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTD))
        Me.tOrgan = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tDType = New System.Windows.Forms.TextBox()
        Me.tVuk = New System.Windows.Forms.TextBox()
        Me.cmbTypeD = New System.Windows.Forms.ComboBox()
        Me.bNo = New System.Windows.Forms.Button()
        Me.bOk = New System.Windows.Forms.Button()
        Me.tDate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tOrgan
        '
        Me.tOrgan.AutoSize = False
        Me.tOrgan.Location = New System.Drawing.Point(104, 8)
        Me.tOrgan.Multiline = True
        Me.tOrgan.Name = "tOrgan"
        Me.tOrgan.Size = New System.Drawing.Size(280, 40)
        Me.tOrgan.TabIndex = 0
        Me.tOrgan.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Організація виконавець"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 27)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Тип документації"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Виконавець"
        '
        'tDType
        '
        Me.tDType.Enabled = False
        Me.tDType.Location = New System.Drawing.Point(104, 52)
        Me.tDType.Name = "tDType"
        Me.tDType.Size = New System.Drawing.Size(40, 20)
        Me.tDType.TabIndex = 7
        Me.tDType.Text = ""
        '
        'tVuk
        '
        Me.tVuk.Location = New System.Drawing.Point(104, 80)
        Me.tVuk.Name = "tVuk"
        Me.tVuk.Size = New System.Drawing.Size(184, 20)
        Me.tVuk.TabIndex = 8
        Me.tVuk.Text = ""
        '
        'cmbTypeD
        '
        Me.cmbTypeD.Items.AddRange(New Object() {"інвентаризація земель", "проект відводу земельної ділянки, технічна документація (до рішен" & _
                "ня ради)", "технічна документація по виносу або підготовці державного акту (після ріш" & _
                "ення ради)"})
        Me.cmbTypeD.Location = New System.Drawing.Point(144, 52)
        Me.cmbTypeD.Name = "cmbTypeD"
        Me.cmbTypeD.Size = New System.Drawing.Size(238, 21)
        Me.cmbTypeD.TabIndex = 12
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Bitmap)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(168, 136)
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
        Me.bOk.Location = New System.Drawing.Point(280, 136)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 14
        Me.bOk.Text = "Прийняти"
        '
        'tDate
        '
        Me.tDate.Location = New System.Drawing.Point(104, 104)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(88, 20)
        Me.tDate.TabIndex = 17
        Me.tDate.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Дата"
        '
        'frmTD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 167)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tDate, Me.Label4, Me.bNo, Me.bOk, Me.cmbTypeD, Me.tVuk, Me.tDType, Me.Label3, Me.Label2, Me.Label1, Me.tOrgan})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Технічна документація"
        Me.ResumeLayout(False)

    End Sub

End Class
