Option Strict Off
Option Explicit On

Partial Class frmOrgan
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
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

	Friend WithEvents bNo As System.Windows.Forms.Button
	Friend WithEvents bOk As System.Windows.Forms.Button
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents tOrgan As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents tRaiZem As System.Windows.Forms.TextBox
	Friend WithEvents tGolova As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents cmb2 As System.Windows.Forms.ComboBox
	Friend WithEvents r0 As System.Windows.Forms.RadioButton
	Friend WithEvents r1 As System.Windows.Forms.RadioButton
	Friend WithEvents r2 As System.Windows.Forms.RadioButton
	Friend WithEvents r3 As System.Windows.Forms.RadioButton
	Friend WithEvents t2 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents h2 As System.Windows.Forms.RadioButton
	Friend WithEvents h1 As System.Windows.Forms.RadioButton
	Friend WithEvents h0 As System.Windows.Forms.RadioButton
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrgan))
		Me.bNo = New System.Windows.Forms.Button
		Me.bOk = New System.Windows.Forms.Button
		Me.tRaiZem = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.tOrgan = New System.Windows.Forms.TextBox
		Me.tGolova = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.t2 = New System.Windows.Forms.TextBox
		Me.cmb2 = New System.Windows.Forms.ComboBox
		Me.r3 = New System.Windows.Forms.RadioButton
		Me.r2 = New System.Windows.Forms.RadioButton
		Me.r1 = New System.Windows.Forms.RadioButton
		Me.r0 = New System.Windows.Forms.RadioButton
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.h2 = New System.Windows.Forms.RadioButton
		Me.h1 = New System.Windows.Forms.RadioButton
		Me.h0 = New System.Windows.Forms.RadioButton
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.SuspendLayout()
		'
		'bNo
		'
		Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Bitmap)
		Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bNo.Location = New System.Drawing.Point(228, 244)
		Me.bNo.Name = "bNo"
		Me.bNo.Size = New System.Drawing.Size(96, 24)
		Me.bNo.TabIndex = 21
		Me.bNo.Text = "Відміна"
		'
		'bOk
		'
		Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Bitmap)
		Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.bOk.Location = New System.Drawing.Point(228, 292)
		Me.bOk.Name = "bOk"
		Me.bOk.Size = New System.Drawing.Size(96, 24)
		Me.bOk.TabIndex = 20
		Me.bOk.Text = "Прийняти"
		'
		'tRaiZem
		'
		Me.tRaiZem.Location = New System.Drawing.Point(72, 72)
		Me.tRaiZem.Name = "tRaiZem"
		Me.tRaiZem.Size = New System.Drawing.Size(256, 20)
		Me.tRaiZem.TabIndex = 19
		Me.tRaiZem.Text = ""
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 74)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(64, 16)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "Райзем"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(140, 14)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "Організація виконавець"
		'
		'tOrgan
		'
		Me.tOrgan.AutoSize = False
		Me.tOrgan.Location = New System.Drawing.Point(8, 24)
		Me.tOrgan.Multiline = True
		Me.tOrgan.Name = "tOrgan"
		Me.tOrgan.Size = New System.Drawing.Size(320, 40)
		Me.tOrgan.TabIndex = 16
		Me.tOrgan.Text = ""
		'
		'tGolova
		'
		Me.tGolova.Location = New System.Drawing.Point(72, 96)
		Me.tGolova.Name = "tGolova"
		Me.tGolova.Size = New System.Drawing.Size(256, 20)
		Me.tGolova.TabIndex = 23
		Me.tGolova.Text = ""
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 96)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(64, 16)
		Me.Label2.TabIndex = 22
		Me.Label2.Text = "Голова"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2, Me.r3, Me.r2, Me.r1, Me.r0})
		Me.GroupBox1.Location = New System.Drawing.Point(8, 124)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(320, 108)
		Me.GroupBox1.TabIndex = 24
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Система прямокутних координат"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.t2, Me.cmb2})
		Me.GroupBox2.Location = New System.Drawing.Point(176, 8)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(140, 48)
		Me.GroupBox2.TabIndex = 4
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Параметр системи"
		'
		't2
		'
		Me.t2.Location = New System.Drawing.Point(12, 20)
		Me.t2.Name = "t2"
		Me.t2.Size = New System.Drawing.Size(116, 20)
		Me.t2.TabIndex = 1
		Me.t2.Text = ""
		'
		'cmb2
		'
		Me.cmb2.Items.AddRange(New Object(){"Х", "С", "Р", "Т"})
		Me.cmb2.Location = New System.Drawing.Point(12, 20)
		Me.cmb2.Name = "cmb2"
		Me.cmb2.Size = New System.Drawing.Size(116, 21)
		Me.cmb2.TabIndex = 0
		'
		'r3
		'
		Me.r3.Location = New System.Drawing.Point(4, 80)
		Me.r3.Name = "r3"
		Me.r3.Size = New System.Drawing.Size(172, 20)
		Me.r3.TabIndex = 3
		Me.r3.Text = "Місцева система координат"
		'
		'r2
		'
		Me.r2.Location = New System.Drawing.Point(4, 60)
		Me.r2.Name = "r2"
		Me.r2.Size = New System.Drawing.Size(156, 20)
		Me.r2.TabIndex = 2
		Me.r2.Text = "СК-63"
		'
		'r1
		'
		Me.r1.Location = New System.Drawing.Point(4, 40)
		Me.r1.Name = "r1"
		Me.r1.Size = New System.Drawing.Size(156, 20)
		Me.r1.TabIndex = 1
		Me.r1.Text = "СК-42 (3 градусна зона)"
		'
		'r0
		'
		Me.r0.Location = New System.Drawing.Point(4, 20)
		Me.r0.Name = "r0"
		Me.r0.Size = New System.Drawing.Size(156, 20)
		Me.r0.TabIndex = 0
		Me.r0.Text = "СК-42 (6 градусна зона)"
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.h2, Me.h1, Me.h0})
		Me.GroupBox3.Location = New System.Drawing.Point(8, 236)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(199, 84)
		Me.GroupBox3.TabIndex = 25
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Система висот"
		'
		'h2
		'
		Me.h2.Location = New System.Drawing.Point(4, 60)
		Me.h2.Name = "h2"
		Me.h2.Size = New System.Drawing.Size(156, 20)
		Me.h2.TabIndex = 2
		Me.h2.Text = "Інша"
		'
		'h1
		'
		Me.h1.Location = New System.Drawing.Point(4, 40)
		Me.h1.Name = "h1"
		Me.h1.Size = New System.Drawing.Size(156, 20)
		Me.h1.TabIndex = 1
		Me.h1.Text = "Балтійська"
		'
		'h0
		'
		Me.h0.Location = New System.Drawing.Point(4, 20)
		Me.h0.Name = "h0"
		Me.h0.Size = New System.Drawing.Size(156, 20)
		Me.h0.TabIndex = 0
		Me.h0.Text = "Балтійська 77"
		'
		'frmOrgan
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(330, 323)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox3, Me.GroupBox1, Me.tGolova, Me.Label2, Me.bNo, Me.bOk, Me.tRaiZem, Me.Label3, Me.Label1, Me.tOrgan})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOrgan"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Необхідні дані"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 

End Class
