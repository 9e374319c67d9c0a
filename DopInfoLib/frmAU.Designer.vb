Partial Class frmAU
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAU))
        Me.cmbNPType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tNPName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbRType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tRName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tHouse = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tKorp = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tRoom = New System.Windows.Forms.TextBox
        Me.tMType = New System.Windows.Forms.TextBox
        Me.tRType = New System.Windows.Forms.TextBox
        Me.bNo = New System.Windows.Forms.Button
        Me.bOk = New System.Windows.Forms.Button
        Me.tAU = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstVal = New System.Windows.Forms.ListView
        Me.lValue = New System.Windows.Forms.ColumnHeader
        Me.bAdd = New System.Windows.Forms.Button
        Me.bDel = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.bEdit = New System.Windows.Forms.Button
        Me.cmbN = New System.Windows.Forms.ComboBox
        Me.cmbR = New System.Windows.Forms.ComboBox
        Me.bR = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.tCountryKode = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tPostIndex = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tObl = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.tDov = New System.Windows.Forms.TextBox
        Me.bDov = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmbNPType
        '
        Me.cmbNPType.Items.AddRange(New Object() {"місто", "селище міського типу", "селище", "село"})
        Me.cmbNPType.Location = New System.Drawing.Point(152, 108)
        Me.cmbNPType.Name = "cmbNPType"
        Me.cmbNPType.Size = New System.Drawing.Size(208, 21)
        Me.cmbNPType.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Тип населеного пункту"
        '
        'tNPName
        '
        Me.tNPName.Location = New System.Drawing.Point(152, 132)
        Me.tNPName.Name = "tNPName"
        Me.tNPName.Size = New System.Drawing.Size(256, 20)
        Me.tNPName.TabIndex = 2
        Me.tNPName.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 132)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Назва населеного пункту"
        '
        'cmbRType
        '
        Me.cmbRType.Items.AddRange(New Object() {"вулиця", "провулок", "проспект", "площа", "бульвар", "тупик", "проїзд", "шосе"})
        Me.cmbRType.Location = New System.Drawing.Point(152, 156)
        Me.cmbRType.Name = "cmbRType"
        Me.cmbRType.Size = New System.Drawing.Size(208, 21)
        Me.cmbRType.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Тип проїзду"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Назва проїзду"
        '
        'tRName
        '
        Me.tRName.Location = New System.Drawing.Point(152, 180)
        Me.tRName.Name = "tRName"
        Me.tRName.Size = New System.Drawing.Size(256, 20)
        Me.tRName.TabIndex = 7
        Me.tRName.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(152, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "№ будинку"
        '
        'tHouse
        '
        Me.tHouse.Location = New System.Drawing.Point(152, 220)
        Me.tHouse.Name = "tHouse"
        Me.tHouse.Size = New System.Drawing.Size(80, 20)
        Me.tHouse.TabIndex = 9
        Me.tHouse.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(240, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "№ корпусу"
        '
        'tKorp
        '
        Me.tKorp.Location = New System.Drawing.Point(240, 220)
        Me.tKorp.Name = "tKorp"
        Me.tKorp.Size = New System.Drawing.Size(80, 20)
        Me.tKorp.TabIndex = 11
        Me.tKorp.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(328, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "№ квартири"
        '
        'tRoom
        '
        Me.tRoom.Location = New System.Drawing.Point(328, 220)
        Me.tRoom.Name = "tRoom"
        Me.tRoom.Size = New System.Drawing.Size(80, 20)
        Me.tRoom.TabIndex = 13
        Me.tRoom.Text = ""
        '
        'tMType
        '
        Me.tMType.Enabled = False
        Me.tMType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tMType.Location = New System.Drawing.Point(360, 108)
        Me.tMType.Name = "tMType"
        Me.tMType.Size = New System.Drawing.Size(48, 20)
        Me.tMType.TabIndex = 14
        Me.tMType.Text = ""
        '
        'tRType
        '
        Me.tRType.Enabled = False
        Me.tRType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tRType.Location = New System.Drawing.Point(360, 156)
        Me.tRType.Name = "tRType"
        Me.tRType.Size = New System.Drawing.Size(48, 20)
        Me.tRType.TabIndex = 15
        Me.tRType.Text = ""
        '
        'bNo
        '
        Me.bNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNo.Image = CType(resources.GetObject("bNo.Image"), System.Drawing.Image)
        Me.bNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNo.Location = New System.Drawing.Point(192, 408)
        Me.bNo.Name = "bNo"
        Me.bNo.Size = New System.Drawing.Size(96, 24)
        Me.bNo.TabIndex = 17
        Me.bNo.Text = "Відміна"
        '
        'bOk
        '
        Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Image)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.Location = New System.Drawing.Point(304, 408)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(96, 24)
        Me.bOk.TabIndex = 16
        Me.bOk.Text = "Прийняти"
        '
        'tAU
        '
        Me.tAU.AutoSize = False
        Me.tAU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tAU.Location = New System.Drawing.Point(120, 372)
        Me.tAU.Multiline = True
        Me.tAU.Name = "tAU"
        Me.tAU.Size = New System.Drawing.Size(284, 28)
        Me.tAU.TabIndex = 18
        Me.tAU.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 372)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 16)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Стартове значення"
        '
        'lstVal
        '
        Me.lstVal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lValue})
        Me.lstVal.FullRowSelect = True
        Me.lstVal.HideSelection = False
        Me.lstVal.Location = New System.Drawing.Point(0, 244)
        Me.lstVal.MultiSelect = False
        Me.lstVal.Name = "lstVal"
        Me.lstVal.Size = New System.Drawing.Size(368, 88)
        Me.lstVal.TabIndex = 20
        Me.lstVal.View = System.Windows.Forms.View.Details
        '
        'lValue
        '
        Me.lValue.Text = "Значення"
        Me.lValue.Width = 344
        '
        'bAdd
        '
        Me.bAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd.Image = CType(resources.GetObject("bAdd.Image"), System.Drawing.Image)
        Me.bAdd.Location = New System.Drawing.Point(376, 244)
        Me.bAdd.Name = "bAdd"
        Me.bAdd.Size = New System.Drawing.Size(28, 24)
        Me.bAdd.TabIndex = 21
        '
        'bDel
        '
        Me.bDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDel.Image = CType(resources.GetObject("bDel.Image"), System.Drawing.Image)
        Me.bDel.Location = New System.Drawing.Point(376, 308)
        Me.bDel.Name = "bDel"
        Me.bDel.Size = New System.Drawing.Size(27, 25)
        Me.bDel.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 228)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 16)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Нове значення"
        '
        'bEdit
        '
        Me.bEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit.Image = CType(resources.GetObject("bEdit.Image"), System.Drawing.Image)
        Me.bEdit.Location = New System.Drawing.Point(376, 276)
        Me.bEdit.Name = "bEdit"
        Me.bEdit.Size = New System.Drawing.Size(27, 25)
        Me.bEdit.TabIndex = 24
        '
        'cmbN
        '
        Me.cmbN.Items.AddRange(New Object() {"м.", "смт.", "с-ще.", "с."})
        Me.cmbN.Location = New System.Drawing.Point(296, 100)
        Me.cmbN.Name = "cmbN"
        Me.cmbN.Size = New System.Drawing.Size(36, 21)
        Me.cmbN.TabIndex = 25
        Me.cmbN.Visible = False
        '
        'cmbR
        '
        Me.cmbR.Items.AddRange(New Object() {"вул.", "пров.", "пр.", "пл.", "б-р.", "туп.", "пр-д.", "ш."})
        Me.cmbR.Location = New System.Drawing.Point(296, 148)
        Me.cmbR.Name = "cmbR"
        Me.cmbR.Size = New System.Drawing.Size(36, 21)
        Me.cmbR.TabIndex = 26
        Me.cmbR.Visible = False
        '
        'bR
        '
        Me.bR.Location = New System.Drawing.Point(264, 8)
        Me.bR.Name = "bR"
        Me.bR.Size = New System.Drawing.Size(27, 20)
        Me.bR.TabIndex = 27
        Me.bR.Text = "..."
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Код Країни"
        '
        'tCountryKode
        '
        Me.tCountryKode.Location = New System.Drawing.Point(152, 8)
        Me.tCountryKode.Name = "tCountryKode"
        Me.tCountryKode.Size = New System.Drawing.Size(112, 20)
        Me.tCountryKode.TabIndex = 28
        Me.tCountryKode.Text = "804"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 16)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Поштовий індекс"
        '
        'tPostIndex
        '
        Me.tPostIndex.Location = New System.Drawing.Point(152, 32)
        Me.tPostIndex.MaxLength = 6
        Me.tPostIndex.Name = "tPostIndex"
        Me.tPostIndex.Size = New System.Drawing.Size(112, 20)
        Me.tPostIndex.TabIndex = 30
        Me.tPostIndex.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 16)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Область, район"
        '
        'tObl
        '
        Me.tObl.AutoSize = False
        Me.tObl.Location = New System.Drawing.Point(152, 56)
        Me.tObl.Multiline = True
        Me.tObl.Name = "tObl"
        Me.tObl.Size = New System.Drawing.Size(224, 48)
        Me.tObl.TabIndex = 33
        Me.tObl.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(376, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 20)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "..."
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(4, 336)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 16)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Довільне значення"
        '
        'tDov
        '
        Me.tDov.AutoSize = False
        Me.tDov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tDov.Location = New System.Drawing.Point(120, 337)
        Me.tDov.Multiline = True
        Me.tDov.Name = "tDov"
        Me.tDov.Size = New System.Drawing.Size(248, 32)
        Me.tDov.TabIndex = 36
        Me.tDov.Text = ""
        '
        'bDov
        '
        Me.bDov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDov.Image = CType(resources.GetObject("bDov.Image"), System.Drawing.Image)
        Me.bDov.Location = New System.Drawing.Point(376, 340)
        Me.bDov.Name = "bDov"
        Me.bDov.Size = New System.Drawing.Size(28, 24)
        Me.bDov.TabIndex = 37
        '
        'frmAU
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 439)
        Me.Controls.Add(Me.bDov)
        Me.Controls.Add(Me.tDov)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.tObl)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.tPostIndex)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tCountryKode)
        Me.Controls.Add(Me.bR)
        Me.Controls.Add(Me.cmbR)
        Me.Controls.Add(Me.cmbN)
        Me.Controls.Add(Me.bEdit)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.bDel)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.lstVal)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tAU)
        Me.Controls.Add(Me.bNo)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.tRType)
        Me.Controls.Add(Me.tMType)
        Me.Controls.Add(Me.tRoom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tKorp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tHouse)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tRName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbRType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tNPName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbNPType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAU"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Адреса проживання власника"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbNPType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bNo As System.Windows.Forms.Button
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents tNPName As System.Windows.Forms.TextBox
    Friend WithEvents cmbRType As System.Windows.Forms.ComboBox
    Friend WithEvents tRName As System.Windows.Forms.TextBox
    Friend WithEvents tHouse As System.Windows.Forms.TextBox
    Friend WithEvents tKorp As System.Windows.Forms.TextBox
    Friend WithEvents tRoom As System.Windows.Forms.TextBox
    Friend WithEvents tMType As System.Windows.Forms.TextBox
    Friend WithEvents tRType As System.Windows.Forms.TextBox
    Friend WithEvents tAU As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents bDel As System.Windows.Forms.Button
    Friend WithEvents bEdit As System.Windows.Forms.Button
    Friend WithEvents lstVal As System.Windows.Forms.ListView
    Friend WithEvents cmbN As System.Windows.Forms.ComboBox
    Friend WithEvents cmbR As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bR As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tCountryKode As System.Windows.Forms.TextBox
    Friend WithEvents tPostIndex As System.Windows.Forms.TextBox
    Friend WithEvents tObl As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tDov As System.Windows.Forms.TextBox
    Friend WithEvents bDov As System.Windows.Forms.Button
End Class
