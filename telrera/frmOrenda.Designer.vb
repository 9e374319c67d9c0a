Partial Class frmOrenda

#Region " Windows Form Designer generated code "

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tNm As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tAU As System.Windows.Forms.TextBox
    Friend WithEvents tKF As System.Windows.Forms.TextBox
    Friend WithEvents tPP As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrenda))
        Me.bNo = New System.Windows.Forms.Button()
        Me.bOk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tNm = New System.Windows.Forms.TextBox()
        Me.tAU = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tKF = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tPP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Image)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(174, 114)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(96, 24)
        Me.bNo.TabIndex = 8
        Me.bNo.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Image)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.Location = New System.Drawing.Point(288, 114)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 7
        Me.bOk.Text = "Прийняти"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 18)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Назва:"
        '
        'tNm
        '
        Me.tNm.Location = New System.Drawing.Point(60, 6)
        Me.tNm.Name = "tNm"
        Me.tNm.Size = New System.Drawing.Size(336, 20)
        Me.tNm.TabIndex = 10
        Me.tNm.Text = ""
        '
        'tAU
        '
        Me.tAU.Location = New System.Drawing.Point(60, 30)
        Me.tAU.Name = "tAU"
        Me.tAU.Size = New System.Drawing.Size(336, 20)
        Me.tAU.TabIndex = 12
        Me.tAU.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Адреса:"
        '
        'tKF
        '
        Me.tKF.Location = New System.Drawing.Point(60, 54)
        Me.tKF.MaxLength = 10
        Me.tKF.Name = "tKF"
        Me.tKF.Size = New System.Drawing.Size(336, 20)
        Me.tKF.TabIndex = 14
        Me.tKF.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 18)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Код:"
        '
        'tPP
        '
        Me.tPP.Location = New System.Drawing.Point(60, 78)
        Me.tPP.Name = "tPP"
        Me.tPP.Size = New System.Drawing.Size(336, 20)
        Me.tPP.TabIndex = 16
        Me.tPP.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 18)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Паспорт:"
        '
        'frmOrenda
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.tPP)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tKF)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tAU)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tNm)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bNo)
        Me.Controls.Add(Me.bOk)
        Me.Name = "frmOrenda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Орендар"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
