Partial Class frmCmb
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Friend WithEvents bNo As System.Windows.Forms.Button
	Friend WithEvents lKey As System.Windows.Forms.Label
	Friend WithEvents lstKls As System.Windows.Forms.ListView
	Friend WithEvents cCode As System.Windows.Forms.ColumnHeader
	Friend WithEvents cDesk As System.Windows.Forms.ColumnHeader
	Friend WithEvents bOk As System.Windows.Forms.Button
	'Required by the Windows Form Designer
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCmb))
		Me.bNo = New System.Windows.Forms.Button
		Me.bOk = New System.Windows.Forms.Button
		Me.lKey = New System.Windows.Forms.Label
		Me.lstKls = New System.Windows.Forms.ListView
		Me.cCode = New System.Windows.Forms.ColumnHeader
		Me.cDesk = New System.Windows.Forms.ColumnHeader
		Me.SuspendLayout()
		'
		'bNo
		'
		Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Bitmap)
		Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bNo.Location = New System.Drawing.Point(136, 224)
		Me.bNo.Name = "bNo"
		Me.bNo.Size = New System.Drawing.Size(96, 24)
		Me.bNo.TabIndex = 6
		Me.bNo.Text = "Відміна"
		'
		'bOk
		'
		Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Bitmap)
		Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.bOk.Location = New System.Drawing.Point(248, 224)
		Me.bOk.Name = "bOk"
		Me.bOk.Size = New System.Drawing.Size(96, 24)
		Me.bOk.TabIndex = 5
		Me.bOk.Text = "Прийняти"
		'
		'lKey
		'
		Me.lKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
		Me.lKey.ForeColor = System.Drawing.Color.DarkRed
		Me.lKey.Location = New System.Drawing.Point(0, 6)
		Me.lKey.Name = "lKey"
		Me.lKey.Size = New System.Drawing.Size(224, 16)
		Me.lKey.TabIndex = 4
		Me.lKey.Text = "Label1"
		'
		'lstKls
		'
		Me.lstKls.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cCode, Me.cDesk})
		Me.lstKls.FullRowSelect = True
		Me.lstKls.HideSelection = False
		Me.lstKls.Location = New System.Drawing.Point(0, 24)
		Me.lstKls.MultiSelect = False
		Me.lstKls.Name = "lstKls"
		Me.lstKls.Size = New System.Drawing.Size(344, 192)
		Me.lstKls.TabIndex = 7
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
		Me.ClientSize = New System.Drawing.Size(344, 255)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstKls, Me.bNo, Me.bOk, Me.lKey})
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCmb"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Редагувати значення ключа"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
