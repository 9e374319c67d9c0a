Partial Class frmSL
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tUser = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tUserKode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tRegDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tRegNum = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tArea = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rGa = New System.Windows.Forms.RadioButton
        Me.rKvm = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.tEval = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tEvalN = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tEvalV = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tEvalI = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.bOk = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.tUser)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.tUserKode)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.tRegDate)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.tRegNum)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.tArea)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.tEval)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.tEvalN)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.tEvalV)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.tEvalI)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(392, 256)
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
        Me.Label1.Text = "Власник"
        '
        'tUser
        '
        Me.tUser.Location = New System.Drawing.Point(144, 18)
        Me.tUser.Name = "tUser"
        Me.tUser.Size = New System.Drawing.Size(240, 20)
        Me.tUser.TabIndex = 1
        Me.tUser.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Код"
        '
        'tUserKode
        '
        Me.tUserKode.Location = New System.Drawing.Point(144, 42)
        Me.tUserKode.Name = "tUserKode"
        Me.tUserKode.Size = New System.Drawing.Size(120, 20)
        Me.tUserKode.TabIndex = 3
        Me.tUserKode.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Дата реєстрації"
        '
        'tRegDate
        '
        Me.tRegDate.Location = New System.Drawing.Point(144, 66)
        Me.tRegDate.Name = "tRegDate"
        Me.tRegDate.Size = New System.Drawing.Size(120, 20)
        Me.tRegDate.TabIndex = 5
        Me.tRegDate.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Номер реєстрації"
        '
        'tRegNum
        '
        Me.tRegNum.Location = New System.Drawing.Point(144, 90)
        Me.tRegNum.Name = "tRegNum"
        Me.tRegNum.Size = New System.Drawing.Size(120, 20)
        Me.tRegNum.TabIndex = 7
        Me.tRegNum.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Площа"
        '
        'tArea
        '
        Me.tArea.Location = New System.Drawing.Point(144, 122)
        Me.tArea.Name = "tArea"
        Me.tArea.Size = New System.Drawing.Size(96, 20)
        Me.tArea.TabIndex = 9
        Me.tArea.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rGa)
        Me.GroupBox1.Controls.Add(Me.rKvm)
        Me.GroupBox1.Location = New System.Drawing.Point(248, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 40)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'rGa
        '
        Me.rGa.Location = New System.Drawing.Point(8, 14)
        Me.rGa.Name = "rGa"
        Me.rGa.Size = New System.Drawing.Size(56, 20)
        Me.rGa.TabIndex = 0
        Me.rGa.Text = "га."
        '
        'rKvm
        '
        Me.rKvm.Location = New System.Drawing.Point(68, 14)
        Me.rKvm.Name = "rKvm"
        Me.rKvm.Size = New System.Drawing.Size(60, 20)
        Me.rKvm.TabIndex = 1
        Me.rKvm.Text = "кв.м"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Оцінка"
        '
        'tEval
        '
        Me.tEval.Location = New System.Drawing.Point(144, 154)
        Me.tEval.Name = "tEval"
        Me.tEval.Size = New System.Drawing.Size(120, 20)
        Me.tEval.TabIndex = 12
        Me.tEval.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Оцінка N"
        '
        'tEvalN
        '
        Me.tEvalN.Location = New System.Drawing.Point(144, 178)
        Me.tEvalN.Name = "tEvalN"
        Me.tEvalN.Size = New System.Drawing.Size(120, 20)
        Me.tEvalN.TabIndex = 14
        Me.tEvalN.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 204)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 16)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Оцінка V"
        '
        'tEvalV
        '
        Me.tEvalV.Location = New System.Drawing.Point(144, 202)
        Me.tEvalV.Name = "tEvalV"
        Me.tEvalV.Size = New System.Drawing.Size(120, 20)
        Me.tEvalV.TabIndex = 16
        Me.tEvalV.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 228)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Оцінка I"
        '
        'tEvalI
        '
        Me.tEvalI.Location = New System.Drawing.Point(144, 226)
        Me.tEvalI.Name = "tEvalI"
        Me.tEvalI.Size = New System.Drawing.Size(120, 20)
        Me.tEvalI.TabIndex = 18
        Me.tEvalI.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 264)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(28, 264)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 2
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(304, 264)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 3
        Me.bOk.Text = "Прийняти"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(200, 264)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Відміна"
        '
        'frmSL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 296)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Суборенда земельної ділянки"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tRegDate As System.Windows.Forms.TextBox
    Friend WithEvents tUser As System.Windows.Forms.TextBox
    Friend WithEvents tRegNum As System.Windows.Forms.TextBox
    Friend WithEvents tUserKode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tArea As System.Windows.Forms.TextBox
    Friend WithEvents tEvalI As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tEvalV As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents tEvalN As System.Windows.Forms.TextBox
    Friend WithEvents tEval As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rKvm As System.Windows.Forms.RadioButton
    Friend WithEvents rGa As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
