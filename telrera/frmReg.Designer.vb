Partial Class frmReg
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tKode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lKodeDr As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReg))
        Me.Button1 = New System.Windows.Forms.Button
        Me.tKode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lKodeDr = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(128, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 40)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Реєстрація"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tKode
        '
        Me.tKode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tKode.Location = New System.Drawing.Point(8, 64)
        Me.tKode.Name = "tKode"
        Me.tKode.Size = New System.Drawing.Size(232, 20)
        Me.tKode.TabIndex = 6
        Me.tKode.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 32)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Зателефонуйте розробнику і скажіть нижче приведений номер"
        '
        'lKodeDr
        '
        Me.lKodeDr.BackColor = System.Drawing.Color.LemonChiffon
        Me.lKodeDr.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lKodeDr.Location = New System.Drawing.Point(8, 32)
        Me.lKodeDr.Multiline = True
        Me.lKodeDr.Name = "lKodeDr"
        Me.lKodeDr.ReadOnly = True
        Me.lKodeDr.Size = New System.Drawing.Size(232, 32)
        Me.lKodeDr.TabIndex = 8
        Me.lKodeDr.Text = "TextBox1"
        Me.lKodeDr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmReg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = New System.Drawing.Size(248, 133)
        Me.Controls.Add(Me.lKodeDr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tKode)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Реєстрація"
        Me.ResumeLayout(False)

    End Sub

End Class
