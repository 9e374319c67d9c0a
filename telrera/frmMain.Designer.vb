Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mData = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn73 = New System.Data.DataColumn()
        Me.DataColumn74 = New System.Data.DataColumn()
        Me.DataColumn75 = New System.Data.DataColumn()
        Me.DataColumn76 = New System.Data.DataColumn()
        Me.DataColumn77 = New System.Data.DataColumn()
        Me.DataColumn78 = New System.Data.DataColumn()
        Me.DataColumn79 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn33 = New System.Data.DataColumn()
        Me.DataColumn36 = New System.Data.DataColumn()
        Me.DataColumn38 = New System.Data.DataColumn()
        Me.DataColumn39 = New System.Data.DataColumn()
        Me.DataColumn40 = New System.Data.DataColumn()
        Me.DataColumn41 = New System.Data.DataColumn()
        Me.DataColumn109 = New System.Data.DataColumn()
        Me.DataColumn100 = New System.Data.DataColumn()
        Me.DataColumn108 = New System.Data.DataColumn()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn72 = New System.Data.DataColumn()
        Me.DataColumn81 = New System.Data.DataColumn()
        Me.DataColumn82 = New System.Data.DataColumn()
        Me.DataColumn83 = New System.Data.DataColumn()
        Me.DataColumn84 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataTable5 = New System.Data.DataTable()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn34 = New System.Data.DataColumn()
        Me.DataColumn35 = New System.Data.DataColumn()
        Me.DataColumn80 = New System.Data.DataColumn()
        Me.DataColumn37 = New System.Data.DataColumn()
        Me.DataTable6 = New System.Data.DataTable()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataTable11 = New System.Data.DataTable()
        Me.DataColumn101 = New System.Data.DataColumn()
        Me.DataColumn102 = New System.Data.DataColumn()
        Me.DataColumn103 = New System.Data.DataColumn()
        Me.DataColumn104 = New System.Data.DataColumn()
        Me.DataColumn105 = New System.Data.DataColumn()
        Me.DataColumn107 = New System.Data.DataColumn()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuFOpen = New System.Windows.Forms.MenuItem()
        Me.mnuFSave = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.mnuArt = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.mnuAddFile = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuTerra = New System.Windows.Forms.MenuItem()
        Me.mnuServise = New System.Windows.Forms.MenuItem()
        Me.mnuUmPozn = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuChek = New System.Windows.Forms.MenuItem()
        Me.mnuErrList = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuKartka = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.mnuSelect = New System.Windows.Forms.MenuItem()
        Me.mnuServ = New System.Windows.Forms.MenuItem()
        Me.mnuKK = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.mnuDzkReg = New System.Windows.Forms.MenuItem()
        Me.mnuRegDzk = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.mnuChange = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.mnuExel = New System.Windows.Forms.MenuItem()
        Me.mnuParcelToExel = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mnuZmist = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.mnuReg = New System.Windows.Forms.MenuItem()
        Me.mnuMe = New System.Windows.Forms.MenuItem()
        Me.stBar = New System.Windows.Forms.StatusBar()
        Me.pStr = New System.Windows.Forms.StatusBarPanel()
        Me.pStatus = New System.Windows.Forms.StatusBarPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lstDil = New System.Windows.Forms.ListView()
        Me.dilNum = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.mnuUgd = New System.Windows.Forms.MenuItem()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter8 = New System.Windows.Forms.Splitter()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bSetKK = New System.Windows.Forms.Button()
        Me.bGetKK = New System.Windows.Forms.Button()
        Me.vV = New System.Windows.Forms.RadioButton()
        Me.vD = New System.Windows.Forms.RadioButton()
        Me.Splitter7 = New System.Windows.Forms.Splitter()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.tbServ = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.bDel = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.bIn = New System.Windows.Forms.ToolBarButton()
        Me.bOut = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.tbAutoFill = New System.Windows.Forms.ToolBarButton()
        Me.tbMain = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.bFileOpen = New System.Windows.Forms.ToolBarButton()
        Me.bSaveFile = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.bChek = New System.Windows.Forms.ToolBarButton()
        Me.bShowErr = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.bTerra = New System.Windows.Forms.ToolBarButton()
        Me.tbKart = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.bExit = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.mTabInfo = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.b1 = New System.Windows.Forms.Button()
        Me.b2 = New System.Windows.Forms.Button()
        Me.bDelOrenda = New System.Windows.Forms.Button()
        Me.bOrenda = New System.Windows.Forms.Button()
        Me.lstInfo = New System.Windows.Forms.ListView()
        Me.sKey = New System.Windows.Forms.ColumnHeader()
        Me.sValue = New System.Windows.Forms.ColumnHeader()
        Me.sComm = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.cMnuEdit = New System.Windows.Forms.MenuItem()
        Me.cMnuAll = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.mnuDelPart = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.cMnuR = New System.Windows.Forms.MenuItem()
        Me.cMnuDzk = New System.Windows.Forms.MenuItem()
        Me.tbInfo = New System.Windows.Forms.ToolBar()
        Me.bEditInfo = New System.Windows.Forms.ToolBarButton()
        Me.bFillForAll = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.tbReg = New System.Windows.Forms.ToolBarButton()
        Me.tbDzk = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.tbAuto = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.tbKK = New System.Windows.Forms.ToolBarButton()
        Me.tbExel = New System.Windows.Forms.ToolBarButton()
        Me.tbFind = New System.Windows.Forms.ToolBarButton()
        Me.tbCopy = New System.Windows.Forms.ToolBarButton()
        Me.tbPaste = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton()
        Me.tbClear = New System.Windows.Forms.ToolBarButton()
        Me.tbClearK = New System.Windows.Forms.ToolBarButton()
        Me.mTabGraf = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.pbMapa = New System.Windows.Forms.PictureBox()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.pict = New System.Windows.Forms.PictureBox()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.prBar = New myProgress.myProgr()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.grSel = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lInf = New System.Windows.Forms.Label()
        Me.rSel = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbStr = New System.Windows.Forms.ComboBox()
        Me.cmbOper = New System.Windows.Forms.ComboBox()
        Me.bOk = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tSelVal = New System.Windows.Forms.TextBox()
        Me.rNoGet = New System.Windows.Forms.RadioButton()
        Me.rGet = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbValKey = New System.Windows.Forms.ComboBox()
        Me.Splitter5 = New System.Windows.Forms.Splitter()
        Me.lstKoord = New System.Windows.Forms.ListView()
        Me.n_pp = New System.Windows.Forms.ColumnHeader()
        Me.pX = New System.Windows.Forms.ColumnHeader()
        Me.pY = New System.Windows.Forms.ColumnHeader()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lStatus = New System.Windows.Forms.Label()
        Me.tZone = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tKoordValue = New System.Windows.Forms.TextBox()
        Me.ToolBar2 = New System.Windows.Forms.ToolBar()
        Me.bXPlus = New System.Windows.Forms.ToolBarButton()
        Me.bXMinus = New System.Windows.Forms.ToolBarButton()
        Me.bYP = New System.Windows.Forms.ToolBarButton()
        Me.bYPlus = New System.Windows.Forms.ToolBarButton()
        Me.bYMinus = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton()
        Me.tbPP = New System.Windows.Forms.ToolBarButton()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.DataReg = New System.Data.DataSet()
        Me.DataTable7 = New System.Data.DataTable()
        Me.DataColumn42 = New System.Data.DataColumn()
        Me.DataColumn43 = New System.Data.DataColumn()
        Me.DataColumn44 = New System.Data.DataColumn()
        Me.DataColumn45 = New System.Data.DataColumn()
        Me.DataTable8 = New System.Data.DataTable()
        Me.DataColumn46 = New System.Data.DataColumn()
        Me.DataColumn47 = New System.Data.DataColumn()
        Me.DataColumn48 = New System.Data.DataColumn()
        Me.DataColumn49 = New System.Data.DataColumn()
        Me.DataColumn50 = New System.Data.DataColumn()
        Me.DataColumn51 = New System.Data.DataColumn()
        Me.DataColumn52 = New System.Data.DataColumn()
        Me.DataColumn53 = New System.Data.DataColumn()
        Me.DataColumn54 = New System.Data.DataColumn()
        Me.DataColumn55 = New System.Data.DataColumn()
        Me.DataColumn56 = New System.Data.DataColumn()
        Me.DataColumn57 = New System.Data.DataColumn()
        Me.DataColumn58 = New System.Data.DataColumn()
        Me.DataColumn59 = New System.Data.DataColumn()
        Me.DataColumn60 = New System.Data.DataColumn()
        Me.DataColumn61 = New System.Data.DataColumn()
        Me.DataColumn62 = New System.Data.DataColumn()
        Me.DataColumn63 = New System.Data.DataColumn()
        Me.DataColumn64 = New System.Data.DataColumn()
        Me.DataColumn65 = New System.Data.DataColumn()
        Me.DataColumn66 = New System.Data.DataColumn()
        Me.DataColumn67 = New System.Data.DataColumn()
        Me.DataColumn68 = New System.Data.DataColumn()
        Me.DataColumn106 = New System.Data.DataColumn()
        Me.DataTable9 = New System.Data.DataTable()
        Me.DataColumn69 = New System.Data.DataColumn()
        Me.DataColumn70 = New System.Data.DataColumn()
        Me.DataColumn71 = New System.Data.DataColumn()
        Me.DataColumn85 = New System.Data.DataColumn()
        Me.DataColumn86 = New System.Data.DataColumn()
        Me.DataColumn87 = New System.Data.DataColumn()
        Me.DataColumn88 = New System.Data.DataColumn()
        Me.DataColumn89 = New System.Data.DataColumn()
        Me.DataColumn90 = New System.Data.DataColumn()
        Me.DataColumn91 = New System.Data.DataColumn()
        Me.DataColumn92 = New System.Data.DataColumn()
        Me.DataColumn93 = New System.Data.DataColumn()
        Me.DataColumn94 = New System.Data.DataColumn()
        Me.DataTable10 = New System.Data.DataTable()
        Me.DataColumn95 = New System.Data.DataColumn()
        Me.DataColumn96 = New System.Data.DataColumn()
        Me.DataColumn97 = New System.Data.DataColumn()
        Me.DataColumn98 = New System.Data.DataColumn()
        Me.DataColumn99 = New System.Data.DataColumn()
        Me.tmrMnu = New System.Windows.Forms.Timer(Me.components)
        Me.fDir = New System.Windows.Forms.FolderBrowserDialog()
        Me.lKoatu = New System.Windows.Forms.TextBox()
        CType(Me.mData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.mTabInfo.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.mTabGraf.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.grSel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mData
        '
        Me.mData.DataSetName = "NewDataSet"
        Me.mData.Locale = New System.Globalization.CultureInfo("en-US")
        Me.mData.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1, Me.DataTable2, Me.DataTable3, Me.DataTable4, Me.DataTable5, Me.DataTable6, Me.DataTable11})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn6})
        Me.DataTable1.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable1.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn1}
        Me.DataTable1.TableName = "pkt"
        '
        'DataColumn1
        '
        Me.DataColumn1.AllowDBNull = False
        Me.DataColumn1.AutoIncrement = True
        Me.DataColumn1.AutoIncrementSeed = 1
        Me.DataColumn1.ColumnName = "id"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "x"
        Me.DataColumn2.DataType = GetType(Double)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "y"
        Me.DataColumn3.DataType = GetType(Double)
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "pn"
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5, Me.DataColumn8, Me.DataColumn9, Me.DataColumn7, Me.DataColumn16, Me.DataColumn24, Me.DataColumn12, Me.DataColumn15, Me.DataColumn73, Me.DataColumn74, Me.DataColumn75, Me.DataColumn76, Me.DataColumn77, Me.DataColumn78, Me.DataColumn79, Me.DataColumn10, Me.DataColumn33, Me.DataColumn36, Me.DataColumn38, Me.DataColumn39, Me.DataColumn40, Me.DataColumn41, Me.DataColumn109, Me.DataColumn100, Me.DataColumn108})
        Me.DataTable2.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable2.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn4}
        Me.DataTable2.TableName = "parcel"
        '
        'DataColumn4
        '
        Me.DataColumn4.AllowDBNull = False
        Me.DataColumn4.AutoIncrement = True
        Me.DataColumn4.AutoIncrementSeed = 1
        Me.DataColumn4.ColumnName = "id"
        Me.DataColumn4.DataType = GetType(Integer)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "ad"
        Me.DataColumn5.DefaultValue = "-"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "area"
        Me.DataColumn8.DataType = GetType(Double)
        Me.DataColumn8.DefaultValue = 0
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "perimetr"
        Me.DataColumn9.DataType = GetType(Double)
        Me.DataColumn9.DefaultValue = 0
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "sc"
        Me.DataColumn7.DefaultValue = "Empty"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "pv"
        Me.DataColumn16.DefaultValue = "ВЛ,-"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "tx"
        Me.DataColumn24.DefaultValue = "-"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "kk"
        Me.DataColumn12.DefaultValue = "0"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "fl"
        Me.DataColumn15.DefaultValue = "1"
        '
        'DataColumn73
        '
        Me.DataColumn73.ColumnName = "pf"
        Me.DataColumn73.DefaultValue = "1.1,Особиста"
        '
        'DataColumn74
        '
        Me.DataColumn74.ColumnName = "cv"
        Me.DataColumn74.DefaultValue = "-"
        '
        'DataColumn75
        '
        Me.DataColumn75.ColumnName = "cp"
        Me.DataColumn75.DefaultValue = "-"
        '
        'DataColumn76
        '
        Me.DataColumn76.ColumnName = "lm"
        Me.DataColumn76.DefaultValue = "-,П,Д,18/10/1999,-,-,-"
        '
        'DataColumn77
        '
        Me.DataColumn77.ColumnName = "pz"
        Me.DataColumn77.DefaultValue = "-"
        '
        'DataColumn78
        '
        Me.DataColumn78.ColumnName = "kz"
        Me.DataColumn78.DataType = GetType(Integer)
        Me.DataColumn78.DefaultValue = 0
        '
        'DataColumn79
        '
        Me.DataColumn79.ColumnName = "td"
        Me.DataColumn79.DefaultValue = "-"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "bool"
        Me.DataColumn10.DataType = GetType(Boolean)
        Me.DataColumn10.DefaultValue = True
        '
        'DataColumn33
        '
        Me.DataColumn33.ColumnName = "ls"
        Me.DataColumn33.DefaultValue = "1.1,З,-,18/10/1999,-,-"
        '
        'DataColumn36
        '
        Me.DataColumn36.ColumnName = "le"
        Me.DataColumn36.DefaultValue = "-"
        '
        'DataColumn38
        '
        Me.DataColumn38.ColumnName = "tm"
        Me.DataColumn38.DefaultValue = "Н,18/10/1999,-,-"
        '
        'DataColumn39
        '
        Me.DataColumn39.ColumnName = "actual"
        Me.DataColumn39.DataType = GetType(Boolean)
        '
        'DataColumn40
        '
        Me.DataColumn40.ColumnName = "zn"
        Me.DataColumn40.DataType = GetType(Integer)
        Me.DataColumn40.DefaultValue = 0
        '
        'DataColumn41
        '
        Me.DataColumn41.ColumnName = "sl"
        Me.DataColumn41.DefaultValue = "-"
        '
        'DataColumn109
        '
        Me.DataColumn109.ColumnName = "ev"
        Me.DataColumn109.DefaultValue = "З,-,-,З,-,-,-"
        '
        'DataColumn100
        '
        Me.DataColumn100.ColumnName = "kv"
        Me.DataColumn100.DataType = GetType(Short)
        Me.DataColumn100.DefaultValue = CType(0, Short)
        '
        'DataColumn108
        '
        Me.DataColumn108.ColumnName = "curr_id"
        Me.DataColumn108.DefaultValue = ""
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn17, Me.DataColumn72, Me.DataColumn81, Me.DataColumn82, Me.DataColumn83, Me.DataColumn84, Me.DataColumn14})
        Me.DataTable3.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable3.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn18}
        Me.DataTable3.TableName = "ownship"
        '
        'DataColumn18
        '
        Me.DataColumn18.AllowDBNull = False
        Me.DataColumn18.AutoIncrement = True
        Me.DataColumn18.AutoIncrementSeed = 1
        Me.DataColumn18.ColumnName = "id"
        Me.DataColumn18.DataType = GetType(Integer)
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "nm"
        Me.DataColumn19.DefaultValue = "-"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "au"
        Me.DataColumn20.DefaultValue = "-"
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "parcel_id"
        Me.DataColumn21.DataType = GetType(Integer)
        Me.DataColumn21.DefaultValue = 0
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "kf"
        Me.DataColumn22.DefaultValue = "-"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "tv"
        Me.DataColumn23.DefaultValue = "Ф"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "dn"
        Me.DataColumn17.DefaultValue = "-"
        '
        'DataColumn72
        '
        Me.DataColumn72.ColumnName = "gr"
        Me.DataColumn72.DefaultValue = "804,Україна"
        '
        'DataColumn81
        '
        Me.DataColumn81.ColumnName = "ns"
        Me.DataColumn81.DefaultValue = "-"
        '
        'DataColumn82
        '
        Me.DataColumn82.ColumnName = "fg"
        Me.DataColumn82.DefaultValue = "-"
        '
        'DataColumn83
        '
        Me.DataColumn83.ColumnName = "ed"
        Me.DataColumn83.DefaultValue = "-"
        '
        'DataColumn84
        '
        Me.DataColumn84.ColumnName = "rs"
        Me.DataColumn84.DefaultValue = "-"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "pp"
        Me.DataColumn14.DefaultValue = "-"
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30})
        Me.DataTable4.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable4.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn26}
        Me.DataTable4.TableName = "point"
        '
        'DataColumn26
        '
        Me.DataColumn26.AllowDBNull = False
        Me.DataColumn26.AutoIncrement = True
        Me.DataColumn26.AutoIncrementSeed = 1
        Me.DataColumn26.ColumnName = "id"
        Me.DataColumn26.DataType = GetType(Integer)
        '
        'DataColumn27
        '
        Me.DataColumn27.ColumnName = "obj_type"
        Me.DataColumn27.DataType = GetType(Byte)
        '
        'DataColumn28
        '
        Me.DataColumn28.ColumnName = "obj_id"
        Me.DataColumn28.DataType = GetType(Integer)
        '
        'DataColumn29
        '
        Me.DataColumn29.ColumnName = "point_id"
        Me.DataColumn29.DataType = GetType(Integer)
        '
        'DataColumn30
        '
        Me.DataColumn30.ColumnName = "point_pp"
        Me.DataColumn30.DataType = GetType(Integer)
        '
        'DataTable5
        '
        Me.DataTable5.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn31, Me.DataColumn32, Me.DataColumn34, Me.DataColumn35, Me.DataColumn80, Me.DataColumn37})
        Me.DataTable5.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable5.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn31}
        Me.DataTable5.TableName = "part"
        '
        'DataColumn31
        '
        Me.DataColumn31.AllowDBNull = False
        Me.DataColumn31.AutoIncrement = True
        Me.DataColumn31.AutoIncrementSeed = 1
        Me.DataColumn31.ColumnName = "id"
        Me.DataColumn31.DataType = GetType(Integer)
        '
        'DataColumn32
        '
        Me.DataColumn32.ColumnName = "parcel_id"
        Me.DataColumn32.DataType = GetType(Integer)
        Me.DataColumn32.DefaultValue = 0
        '
        'DataColumn34
        '
        Me.DataColumn34.ColumnName = "area"
        Me.DataColumn34.DataType = GetType(Double)
        Me.DataColumn34.DefaultValue = 0
        '
        'DataColumn35
        '
        Me.DataColumn35.ColumnName = "perimetr"
        Me.DataColumn35.DataType = GetType(Double)
        Me.DataColumn35.DefaultValue = 0
        '
        'DataColumn80
        '
        Me.DataColumn80.ColumnName = "cn"
        Me.DataColumn80.DefaultValue = "-"
        '
        'DataColumn37
        '
        Me.DataColumn37.ColumnName = "skey"
        Me.DataColumn37.DefaultValue = "cn"
        '
        'DataTable6
        '
        Me.DataTable6.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn11, Me.DataColumn13, Me.DataColumn25})
        Me.DataTable6.TableName = "terr"
        '
        'DataColumn11
        '
        Me.DataColumn11.AutoIncrement = True
        Me.DataColumn11.AutoIncrementSeed = 1
        Me.DataColumn11.ColumnName = "id"
        Me.DataColumn11.DataType = GetType(Integer)
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "parcel_id"
        Me.DataColumn13.DataType = GetType(Integer)
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "comment"
        Me.DataColumn25.DefaultValue = ""
        '
        'DataTable11
        '
        Me.DataTable11.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn101, Me.DataColumn102, Me.DataColumn103, Me.DataColumn104, Me.DataColumn105, Me.DataColumn107})
        Me.DataTable11.TableName = "orenda"
        '
        'DataColumn101
        '
        Me.DataColumn101.ColumnName = "parcel_id"
        Me.DataColumn101.DataType = GetType(Integer)
        Me.DataColumn101.DefaultValue = 0
        '
        'DataColumn102
        '
        Me.DataColumn102.ColumnName = "nm"
        Me.DataColumn102.DefaultValue = ""
        '
        'DataColumn103
        '
        Me.DataColumn103.ColumnName = "au"
        Me.DataColumn103.DefaultValue = ""
        '
        'DataColumn104
        '
        Me.DataColumn104.ColumnName = "kf"
        Me.DataColumn104.DefaultValue = ""
        '
        'DataColumn105
        '
        Me.DataColumn105.ColumnName = "pp"
        '
        'DataColumn107
        '
        Me.DataColumn107.AutoIncrement = True
        Me.DataColumn107.AutoIncrementSeed = 1
        Me.DataColumn107.ColumnName = "id"
        Me.DataColumn107.DataType = GetType(Integer)
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem9, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFOpen, Me.mnuFSave, Me.MenuItem13, Me.MenuItem12, Me.mnuAddFile, Me.MenuItem4, Me.mnuExit})
        Me.MenuItem1.Text = "Файл"
        '
        'mnuFOpen
        '
        Me.mnuFOpen.Index = 0
        Me.mnuFOpen.Text = "Відкрити"
        '
        'mnuFSave
        '
        Me.mnuFSave.Index = 1
        Me.mnuFSave.Text = "Записати"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuArt})
        Me.MenuItem13.Text = "Імпорт"
        '
        'mnuArt
        '
        Me.mnuArt.Index = 0
        Me.mnuArt.Text = "*.ART"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "-"
        '
        'mnuAddFile
        '
        Me.mnuAddFile.Index = 4
        Me.mnuAddFile.Text = "Завантажити файл з кад.номерами"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 5
        Me.MenuItem4.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 6
        Me.mnuExit.Text = "Вихід"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTerra, Me.mnuServise, Me.mnuUmPozn, Me.MenuItem5, Me.mnuChek, Me.mnuErrList, Me.MenuItem8, Me.mnuKartka})
        Me.MenuItem2.Text = "Опції"
        '
        'mnuTerra
        '
        Me.mnuTerra.Index = 0
        Me.mnuTerra.Text = "Визначити територію"
        '
        'mnuServise
        '
        Me.mnuServise.Index = 1
        Me.mnuServise.Text = "Необхідні дані"
        '
        'mnuUmPozn
        '
        Me.mnuUmPozn.Index = 2
        Me.mnuUmPozn.Text = "Умовні позначення"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuChek
        '
        Me.mnuChek.Index = 4
        Me.mnuChek.Text = "Перевірка"
        '
        'mnuErrList
        '
        Me.mnuErrList.Index = 5
        Me.mnuErrList.Text = "Список помилок"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 6
        Me.MenuItem8.Text = "-"
        '
        'mnuKartka
        '
        Me.mnuKartka.Index = 7
        Me.mnuKartka.Text = "Зробити картку"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelect, Me.mnuServ, Me.mnuKK, Me.MenuItem10, Me.MenuItem11, Me.mnuChange, Me.MenuItem15})
        Me.MenuItem9.Text = "Сервіс"
        '
        'mnuSelect
        '
        Me.mnuSelect.Index = 0
        Me.mnuSelect.Text = "Виборка"
        '
        'mnuServ
        '
        Me.mnuServ.Index = 1
        Me.mnuServ.Text = "Автосервіс..."
        '
        'mnuKK
        '
        Me.mnuKK.Index = 2
        Me.mnuKK.Text = "Обробити ключ КК"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDzkReg, Me.mnuRegDzk})
        Me.MenuItem10.Text = "Автоперехід"
        '
        'mnuDzkReg
        '
        Me.mnuDzkReg.Index = 0
        Me.mnuDzkReg.Text = "Район -> ДЗК"
        '
        'mnuRegDzk
        '
        Me.mnuRegDzk.Index = 1
        Me.mnuRegDzk.Text = "ДЗК -> Район"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Text = "Взяти кадастрові номери з файлу"
        '
        'mnuChange
        '
        Me.mnuChange.Index = 5
        Me.mnuChange.Text = "Замінити..."
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 6
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExel, Me.mnuParcelToExel})
        Me.MenuItem15.Text = "Експорт у Ms Excel"
        '
        'mnuExel
        '
        Me.mnuExel.Index = 0
        Me.mnuExel.Text = "Список пікетів"
        '
        'mnuParcelToExel
        '
        Me.mnuParcelToExel.Index = 1
        Me.mnuParcelToExel.Text = "Список ділянок"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuZmist, Me.MenuItem6, Me.mnuReg, Me.mnuMe})
        Me.MenuItem3.Text = "Допомога"
        '
        'mnuZmist
        '
        Me.mnuZmist.Index = 0
        Me.mnuZmist.Text = "Зміст"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "-"
        '
        'mnuReg
        '
        Me.mnuReg.Index = 2
        Me.mnuReg.Text = "Реєстрація"
        '
        'mnuMe
        '
        Me.mnuMe.Index = 3
        Me.mnuMe.Text = "Про мене..."
        '
        'stBar
        '
        Me.stBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.stBar.Location = New System.Drawing.Point(0, 561)
        Me.stBar.Name = "stBar"
        Me.stBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pStr, Me.pStatus})
        Me.stBar.ShowPanels = True
        Me.stBar.Size = New System.Drawing.Size(840, 16)
        Me.stBar.TabIndex = 1
        Me.stBar.Text = "StatusBar1"
        '
        'pStr
        '
        Me.pStr.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pStr.Width = 674
        '
        'pStatus
        '
        Me.pStatus.Width = 150
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel10)
        Me.Panel1.Controls.Add(Me.Splitter7)
        Me.Panel1.Controls.Add(Me.Panel9)
        Me.Panel1.Controls.Add(Me.tbMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 561)
        Me.Panel1.TabIndex = 2
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel12)
        Me.Panel10.Controls.Add(Me.Splitter8)
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 62)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(240, 499)
        Me.Panel10.TabIndex = 5
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.lstDil)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 58)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(240, 441)
        Me.Panel12.TabIndex = 5
        '
        'lstDil
        '
        Me.lstDil.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.dilNum})
        Me.lstDil.ContextMenu = Me.ContextMenu2
        Me.lstDil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstDil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lstDil.FullRowSelect = True
        Me.lstDil.HideSelection = False
        Me.lstDil.Location = New System.Drawing.Point(0, 0)
        Me.lstDil.Name = "lstDil"
        Me.lstDil.Size = New System.Drawing.Size(240, 441)
        Me.lstDil.SmallImageList = Me.ImageList3
        Me.lstDil.TabIndex = 3
        Me.lstDil.View = System.Windows.Forms.View.Details
        '
        'dilNum
        '
        Me.dilNum.Text = ""
        Me.dilNum.Width = 217
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUgd})
        '
        'mnuUgd
        '
        Me.mnuUgd.Index = 0
        Me.mnuUgd.Text = "Створити угіддя"
        '
        'ImageList3
        '
        Me.ImageList3.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList3.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        '
        'Splitter8
        '
        Me.Splitter8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter8.Enabled = False
        Me.Splitter8.Location = New System.Drawing.Point(0, 56)
        Me.Splitter8.Name = "Splitter8"
        Me.Splitter8.Size = New System.Drawing.Size(240, 2)
        Me.Splitter8.TabIndex = 4
        Me.Splitter8.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.GroupBox2)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(240, 56)
        Me.Panel11.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bSetKK)
        Me.GroupBox2.Controls.Add(Me.bGetKK)
        Me.GroupBox2.Controls.Add(Me.vV)
        Me.GroupBox2.Controls.Add(Me.vD)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(240, 56)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Вигляд"
        '
        'bSetKK
        '
        Me.bSetKK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bSetKK.Location = New System.Drawing.Point(80, 31)
        Me.bSetKK.Name = "bSetKK"
        Me.bSetKK.Size = New System.Drawing.Size(128, 21)
        Me.bSetKK.TabIndex = 3
        Me.bSetKK.Text = "Взяти кад.номери"
        '
        'bGetKK
        '
        Me.bGetKK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bGetKK.Location = New System.Drawing.Point(80, 8)
        Me.bGetKK.Name = "bGetKK"
        Me.bGetKK.Size = New System.Drawing.Size(128, 21)
        Me.bGetKK.TabIndex = 2
        Me.bGetKK.Text = "Файл з кад.номерами"
        '
        'vV
        '
        Me.vV.Location = New System.Drawing.Point(4, 35)
        Me.vV.Name = "vV"
        Me.vV.Size = New System.Drawing.Size(76, 16)
        Me.vV.TabIndex = 1
        Me.vV.Text = "Власники"
        '
        'vD
        '
        Me.vD.Checked = True
        Me.vD.Location = New System.Drawing.Point(4, 16)
        Me.vD.Name = "vD"
        Me.vD.Size = New System.Drawing.Size(68, 16)
        Me.vD.TabIndex = 0
        Me.vD.TabStop = True
        Me.vD.Text = "Ділянки"
        '
        'Splitter7
        '
        Me.Splitter7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter7.Enabled = False
        Me.Splitter7.Location = New System.Drawing.Point(0, 56)
        Me.Splitter7.Name = "Splitter7"
        Me.Splitter7.Size = New System.Drawing.Size(240, 6)
        Me.Splitter7.TabIndex = 4
        Me.Splitter7.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.tbServ)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 27)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(240, 29)
        Me.Panel9.TabIndex = 3
        '
        'tbServ
        '
        Me.tbServ.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbServ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbServ.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton8, Me.bDel, Me.ToolBarButton9, Me.bIn, Me.bOut, Me.ToolBarButton10, Me.tbAutoFill})
        Me.tbServ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbServ.DropDownArrows = True
        Me.tbServ.Enabled = False
        Me.tbServ.ImageList = Me.ImageList3
        Me.tbServ.Location = New System.Drawing.Point(0, 0)
        Me.tbServ.Name = "tbServ"
        Me.tbServ.ShowToolTips = True
        Me.tbServ.Size = New System.Drawing.Size(240, 29)
        Me.tbServ.TabIndex = 4
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'bDel
        '
        Me.bDel.ImageIndex = 0
        Me.bDel.Tag = "bDel"
        Me.bDel.ToolTipText = "Видалити"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'bIn
        '
        Me.bIn.ImageIndex = 1
        Me.bIn.Tag = "bIn"
        Me.bIn.ToolTipText = "Взяти в роботу"
        '
        'bOut
        '
        Me.bOut.ImageIndex = 2
        Me.bOut.Tag = "bOut"
        Me.bOut.ToolTipText = "Викинути з роботи"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbAutoFill
        '
        Me.tbAutoFill.ImageIndex = 3
        Me.tbAutoFill.Tag = "tbAutoFill"
        Me.tbAutoFill.ToolTipText = "Автоматично перенести кад.номери"
        Me.tbAutoFill.Visible = False
        '
        'tbMain
        '
        Me.tbMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton5, Me.bFileOpen, Me.bSaveFile, Me.ToolBarButton3, Me.bChek, Me.bShowErr, Me.ToolBarButton2, Me.bTerra, Me.tbKart, Me.ToolBarButton1, Me.bExit})
        Me.tbMain.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbMain.Divider = False
        Me.tbMain.DropDownArrows = True
        Me.tbMain.ImageList = Me.ImageList1
        Me.tbMain.Location = New System.Drawing.Point(0, 0)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowToolTips = True
        Me.tbMain.Size = New System.Drawing.Size(240, 27)
        Me.tbMain.TabIndex = 0
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'bFileOpen
        '
        Me.bFileOpen.ImageIndex = 4
        Me.bFileOpen.Tag = "bFileOpen"
        Me.bFileOpen.ToolTipText = "Відкрити файл"
        '
        'bSaveFile
        '
        Me.bSaveFile.ImageIndex = 6
        Me.bSaveFile.Tag = "bSaveFile"
        Me.bSaveFile.ToolTipText = "Записати файл"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'bChek
        '
        Me.bChek.ImageIndex = 3
        Me.bChek.Tag = "bChek"
        Me.bChek.ToolTipText = "Перевірка"
        '
        'bShowErr
        '
        Me.bShowErr.ImageIndex = 13
        Me.bShowErr.Tag = "bShowErr"
        Me.bShowErr.ToolTipText = "Показати помилки"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'bTerra
        '
        Me.bTerra.ImageIndex = 5
        Me.bTerra.Tag = "bTerra"
        Me.bTerra.ToolTipText = "Визначити КОАТУ"
        '
        'tbKart
        '
        Me.tbKart.ImageIndex = 14
        Me.tbKart.Tag = "tbKart"
        Me.tbKart.ToolTipText = "Зробити реєстраційну картку"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'bExit
        '
        Me.bExit.ImageIndex = 2
        Me.bExit.Tag = "bExit"
        Me.bExit.ToolTipText = "Вихід"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(240, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(6, 561)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(246, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(594, 320)
        Me.Panel2.TabIndex = 4
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.mTabInfo)
        Me.TabControl1.Controls.Add(Me.mTabGraf)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(594, 320)
        Me.TabControl1.TabIndex = 0
        '
        'mTabInfo
        '
        Me.mTabInfo.AutoScroll = True
        Me.mTabInfo.Controls.Add(Me.Panel6)
        Me.mTabInfo.Controls.Add(Me.tbInfo)
        Me.mTabInfo.Location = New System.Drawing.Point(4, 22)
        Me.mTabInfo.Name = "mTabInfo"
        Me.mTabInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mTabInfo.Size = New System.Drawing.Size(586, 294)
        Me.mTabInfo.TabIndex = 0
        Me.mTabInfo.Text = "Інформація"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.b1)
        Me.Panel6.Controls.Add(Me.b2)
        Me.Panel6.Controls.Add(Me.bDelOrenda)
        Me.Panel6.Controls.Add(Me.bOrenda)
        Me.Panel6.Controls.Add(Me.lstInfo)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 29)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(586, 265)
        Me.Panel6.TabIndex = 1
        '
        'b1
        '
        Me.b1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.b1.Location = New System.Drawing.Point(499, 184)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(56, 24)
        Me.b1.TabIndex = 24
        Me.b1.Text = "AU=AD"
        Me.b1.Visible = False
        '
        'b2
        '
        Me.b2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.b2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.b2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.b2.Location = New System.Drawing.Point(499, 208)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(56, 24)
        Me.b2.TabIndex = 23
        Me.b2.Text = "AD=AU"
        Me.b2.Visible = False
        '
        'bDelOrenda
        '
        Me.bDelOrenda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDelOrenda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bDelOrenda.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bDelOrenda.Location = New System.Drawing.Point(456, 40)
        Me.bDelOrenda.Name = "bDelOrenda"
        Me.bDelOrenda.Size = New System.Drawing.Size(112, 20)
        Me.bDelOrenda.TabIndex = 2
        Me.bDelOrenda.Text = "Видалити"
        Me.bDelOrenda.Visible = False
        '
        'bOrenda
        '
        Me.bOrenda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOrenda.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bOrenda.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOrenda.Location = New System.Drawing.Point(456, 20)
        Me.bOrenda.Name = "bOrenda"
        Me.bOrenda.Size = New System.Drawing.Size(112, 20)
        Me.bOrenda.TabIndex = 1
        Me.bOrenda.Text = "Орендар"
        Me.bOrenda.Visible = False
        '
        'lstInfo
        '
        Me.lstInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.sKey, Me.sValue, Me.sComm})
        Me.lstInfo.ContextMenu = Me.ContextMenu1
        Me.lstInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lstInfo.FullRowSelect = True
        Me.lstInfo.HideSelection = False
        Me.lstInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstInfo.Name = "lstInfo"
        Me.lstInfo.Size = New System.Drawing.Size(586, 265)
        Me.lstInfo.TabIndex = 0
        Me.lstInfo.View = System.Windows.Forms.View.Details
        '
        'sKey
        '
        Me.sKey.Text = "Ключ"
        Me.sKey.Width = 50
        '
        'sValue
        '
        Me.sValue.Text = "Значення"
        Me.sValue.Width = 201
        '
        'sComm
        '
        Me.sComm.Text = "Коментар"
        Me.sComm.Width = 400
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.cMnuEdit, Me.cMnuAll, Me.MenuItem7, Me.mnuDelPart, Me.MenuItem14, Me.cMnuR, Me.cMnuDzk})
        '
        'cMnuEdit
        '
        Me.cMnuEdit.Index = 0
        Me.cMnuEdit.Text = "Редагувати"
        '
        'cMnuAll
        '
        Me.cMnuAll.Index = 1
        Me.cMnuAll.Text = "Присвоїти значення"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'mnuDelPart
        '
        Me.mnuDelPart.Index = 3
        Me.mnuDelPart.Text = "Видалити угіддя"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = "-"
        '
        'cMnuR
        '
        Me.cMnuR.Index = 5
        Me.cMnuR.Text = "Район"
        '
        'cMnuDzk
        '
        Me.cMnuDzk.Checked = True
        Me.cMnuDzk.Index = 6
        Me.cMnuDzk.Text = "Центр Дзк"
        '
        'tbInfo
        '
        Me.tbInfo.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbInfo.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.bEditInfo, Me.bFillForAll, Me.ToolBarButton4, Me.tbReg, Me.tbDzk, Me.ToolBarButton6, Me.tbAuto, Me.ToolBarButton7, Me.tbKK, Me.tbExel, Me.tbFind, Me.tbCopy, Me.tbPaste, Me.ToolBarButton11, Me.tbClear, Me.tbClearK})
        Me.tbInfo.ButtonSize = New System.Drawing.Size(24, 24)
        Me.tbInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbInfo.DropDownArrows = True
        Me.tbInfo.ImageList = Me.ImageList1
        Me.tbInfo.Location = New System.Drawing.Point(0, 0)
        Me.tbInfo.Name = "tbInfo"
        Me.tbInfo.ShowToolTips = True
        Me.tbInfo.Size = New System.Drawing.Size(586, 29)
        Me.tbInfo.TabIndex = 0
        '
        'bEditInfo
        '
        Me.bEditInfo.ImageIndex = 7
        Me.bEditInfo.Tag = "bEditInfo"
        Me.bEditInfo.ToolTipText = "Редагувати"
        '
        'bFillForAll
        '
        Me.bFillForAll.ImageIndex = 8
        Me.bFillForAll.Tag = "bFillForAll"
        Me.bFillForAll.ToolTipText = "Присвоїти значення"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbReg
        '
        Me.tbReg.ImageIndex = 11
        Me.tbReg.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbReg.Tag = "tbReg"
        Me.tbReg.ToolTipText = "Інформація для району"
        '
        'tbDzk
        '
        Me.tbDzk.ImageIndex = 12
        Me.tbDzk.Pushed = True
        Me.tbDzk.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbDzk.Tag = "tbDzk"
        Me.tbDzk.ToolTipText = "Інформація для центру"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbAuto
        '
        Me.tbAuto.ImageIndex = 16
        Me.tbAuto.Tag = "tbAuto"
        Me.tbAuto.ToolTipText = "Автосервіс"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbKK
        '
        Me.tbKK.ImageIndex = 18
        Me.tbKK.Tag = "tbKK"
        Me.tbKK.ToolTipText = "Обробити ключ KK"
        '
        'tbExel
        '
        Me.tbExel.ImageIndex = 17
        Me.tbExel.Tag = "tbExel"
        Me.tbExel.ToolTipText = "Пікети в Exel..."
        '
        'tbFind
        '
        Me.tbFind.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.tbFind.Tag = "tbFind"
        '
        'tbCopy
        '
        Me.tbCopy.ImageIndex = 19
        Me.tbCopy.Tag = "tbCopy"
        Me.tbCopy.ToolTipText = "Скопіювати"
        '
        'tbPaste
        '
        Me.tbPaste.ImageIndex = 20
        Me.tbPaste.Tag = "tbPaste"
        Me.tbPaste.ToolTipText = "Вставити"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton11.Visible = False
        '
        'tbClear
        '
        Me.tbClear.ImageIndex = 1
        Me.tbClear.Tag = "tbClear"
        Me.tbClear.ToolTipText = "byName"
        Me.tbClear.Visible = False
        '
        'tbClearK
        '
        Me.tbClearK.ImageIndex = 0
        Me.tbClearK.Tag = "tbClearK"
        Me.tbClearK.ToolTipText = "Clear kvartals"
        Me.tbClearK.Visible = False
        '
        'mTabGraf
        '
        Me.mTabGraf.AutoScroll = True
        Me.mTabGraf.Controls.Add(Me.Panel7)
        Me.mTabGraf.Controls.Add(Me.Splitter4)
        Me.mTabGraf.Controls.Add(Me.Splitter3)
        Me.mTabGraf.Controls.Add(Me.Panel8)
        Me.mTabGraf.Controls.Add(Me.pict)
        Me.mTabGraf.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.mTabGraf.Location = New System.Drawing.Point(4, 22)
        Me.mTabGraf.Name = "mTabGraf"
        Me.mTabGraf.Size = New System.Drawing.Size(575, 294)
        Me.mTabGraf.TabIndex = 1
        Me.mTabGraf.Text = "Графіка"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.pbMapa)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 41)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(575, 248)
        Me.Panel7.TabIndex = 5
        '
        'pbMapa
        '
        Me.pbMapa.BackColor = System.Drawing.SystemColors.Window
        Me.pbMapa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbMapa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbMapa.Location = New System.Drawing.Point(0, 0)
        Me.pbMapa.Name = "pbMapa"
        Me.pbMapa.Size = New System.Drawing.Size(575, 248)
        Me.pbMapa.TabIndex = 7
        Me.pbMapa.TabStop = False
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter4.Location = New System.Drawing.Point(0, 289)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(575, 5)
        Me.Splitter4.TabIndex = 4
        Me.Splitter4.TabStop = False
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(0, 36)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(575, 5)
        Me.Splitter3.TabIndex = 3
        Me.Splitter3.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(575, 36)
        Me.Panel8.TabIndex = 2
        '
        'pict
        '
        Me.pict.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pict.Location = New System.Drawing.Point(0, 0)
        Me.pict.Name = "pict"
        Me.pict.Size = New System.Drawing.Size(575, 294)
        Me.pict.TabIndex = 0
        Me.pict.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(246, 320)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(594, 6)
        Me.Splitter2.TabIndex = 5
        Me.Splitter2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.prBar)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.ToolBar2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(246, 326)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(594, 235)
        Me.Panel3.TabIndex = 6
        '
        'prBar
        '
        Me.prBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prBar.Animation = False
        Me.prBar.AnimationColor = System.Drawing.Color.LightCoral
        Me.prBar.EndColor = System.Drawing.Color.DodgerBlue
        Me.prBar.Gradient = True
        Me.prBar.LabelColor = System.Drawing.Color.Empty
        Me.prBar.LabelFontName = Nothing
        Me.prBar.LabelFontSize = 0
        Me.prBar.LabelFontStyle = Nothing
        Me.prBar.LabelShow = False
        Me.prBar.LabelText = Nothing
        Me.prBar.Location = New System.Drawing.Point(144, 8)
        Me.prBar.Maximum = CType(0, Long)
        Me.prBar.Minimum = CType(0, Long)
        Me.prBar.myValue = CType(0, Long)
        Me.prBar.Name = "prBar"
        Me.prBar.Size = New System.Drawing.Size(443, 12)
        Me.prBar.StartColor = System.Drawing.Color.LightCyan
        Me.prBar.TabIndex = 7
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.grSel)
        Me.Panel5.Controls.Add(Me.Splitter5)
        Me.Panel5.Controls.Add(Me.lstKoord)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 55)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(594, 180)
        Me.Panel5.TabIndex = 2
        '
        'grSel
        '
        Me.grSel.Controls.Add(Me.Button1)
        Me.grSel.Controls.Add(Me.lInf)
        Me.grSel.Controls.Add(Me.rSel)
        Me.grSel.Controls.Add(Me.Label3)
        Me.grSel.Controls.Add(Me.cmbStr)
        Me.grSel.Controls.Add(Me.cmbOper)
        Me.grSel.Controls.Add(Me.bOk)
        Me.grSel.Controls.Add(Me.GroupBox1)
        Me.grSel.Controls.Add(Me.rNoGet)
        Me.grSel.Controls.Add(Me.rGet)
        Me.grSel.Controls.Add(Me.Label1)
        Me.grSel.Controls.Add(Me.cmbValKey)
        Me.grSel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grSel.Location = New System.Drawing.Point(258, 0)
        Me.grSel.Name = "grSel"
        Me.grSel.Size = New System.Drawing.Size(336, 180)
        Me.grSel.TabIndex = 2
        Me.grSel.TabStop = False
        Me.grSel.Text = "Виборка"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(216, 112)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 24)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        '
        'lInf
        '
        Me.lInf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lInf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lInf.ForeColor = System.Drawing.Color.Blue
        Me.lInf.Location = New System.Drawing.Point(311, 161)
        Me.lInf.Name = "lInf"
        Me.lInf.Size = New System.Drawing.Size(1072, 16)
        Me.lInf.TabIndex = 20
        Me.lInf.Text = "Режим 'район' дійсний тільки для тих районних відділів, в котрих працює стара вер" & _
        "сія 'Кадастрового офісу', для районів з новою версією 'Кадастрового офісу' файл г" & _
        "отується в режимі 'ДЗК'"
        '
        'rSel
        '
        Me.rSel.Location = New System.Drawing.Point(172, 52)
        Me.rSel.Name = "rSel"
        Me.rSel.Size = New System.Drawing.Size(132, 16)
        Me.rSel.TabIndex = 19
        Me.rSel.Text = "Вибрати"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Оператор"
        '
        'cmbStr
        '
        Me.cmbStr.BackColor = System.Drawing.Color.LightCyan
        Me.cmbStr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbStr.ForeColor = System.Drawing.Color.Firebrick
        Me.cmbStr.Items.AddRange(New Object() {"Містить", "Не Містить", "Дорівнює"})
        Me.cmbStr.Location = New System.Drawing.Point(60, 40)
        Me.cmbStr.Name = "cmbStr"
        Me.cmbStr.Size = New System.Drawing.Size(104, 21)
        Me.cmbStr.TabIndex = 17
        Me.cmbStr.Visible = False
        '
        'cmbOper
        '
        Me.cmbOper.BackColor = System.Drawing.Color.LightCyan
        Me.cmbOper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbOper.ForeColor = System.Drawing.Color.Firebrick
        Me.cmbOper.Items.AddRange(New Object() {">", "<", "=", ">=", "<="})
        Me.cmbOper.Location = New System.Drawing.Point(60, 40)
        Me.cmbOper.Name = "cmbOper"
        Me.cmbOper.Size = New System.Drawing.Size(104, 23)
        Me.cmbOper.TabIndex = 16
        Me.cmbOper.Visible = False
        '
        'bOk
        '
        Me.bOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bOk.Image = CType(resources.GetObject("bOk.Image"), System.Drawing.Image)
        Me.bOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOk.Location = New System.Drawing.Point(4, 112)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(148, 24)
        Me.bOk.TabIndex = 15
        Me.bOk.Text = "Провести виборку"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tSelVal)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(316, 40)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Значення"
        '
        'tSelVal
        '
        Me.tSelVal.Location = New System.Drawing.Point(4, 16)
        Me.tSelVal.Name = "tSelVal"
        Me.tSelVal.Size = New System.Drawing.Size(308, 20)
        Me.tSelVal.TabIndex = 4
        Me.tSelVal.Text = ""
        '
        'rNoGet
        '
        Me.rNoGet.Location = New System.Drawing.Point(172, 34)
        Me.rNoGet.Name = "rNoGet"
        Me.rNoGet.Size = New System.Drawing.Size(132, 16)
        Me.rNoGet.TabIndex = 5
        Me.rNoGet.Text = "Виключити з роботи"
        '
        'rGet
        '
        Me.rGet.Checked = True
        Me.rGet.Location = New System.Drawing.Point(172, 16)
        Me.rGet.Name = "rGet"
        Me.rGet.Size = New System.Drawing.Size(132, 16)
        Me.rGet.TabIndex = 4
        Me.rGet.TabStop = True
        Me.rGet.Text = "Взяти в роботу"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ключ"
        '
        'cmbValKey
        '
        Me.cmbValKey.BackColor = System.Drawing.Color.Beige
        Me.cmbValKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbValKey.ForeColor = System.Drawing.Color.RoyalBlue
        Me.cmbValKey.Items.AddRange(New Object() {"SC", "AS", "ZN", "AD", "PF", "TX", "KZ", "CV", "CP", "LM", "LS", "LE", "TM", "PZ", "TD", "FL", "KK", "---", "NM", "AU", "KF", "TV", "PP", "NS", "RS", "DN", "---", "CN", "AL"})
        Me.cmbValKey.Location = New System.Drawing.Point(60, 16)
        Me.cmbValKey.Name = "cmbValKey"
        Me.cmbValKey.Size = New System.Drawing.Size(104, 21)
        Me.cmbValKey.TabIndex = 0
        '
        'Splitter5
        '
        Me.Splitter5.Location = New System.Drawing.Point(252, 0)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(6, 180)
        Me.Splitter5.TabIndex = 1
        Me.Splitter5.TabStop = False
        '
        'lstKoord
        '
        Me.lstKoord.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.n_pp, Me.pX, Me.pY})
        Me.lstKoord.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstKoord.FullRowSelect = True
        Me.lstKoord.HideSelection = False
        Me.lstKoord.Location = New System.Drawing.Point(0, 0)
        Me.lstKoord.MultiSelect = False
        Me.lstKoord.Name = "lstKoord"
        Me.lstKoord.Size = New System.Drawing.Size(252, 180)
        Me.lstKoord.TabIndex = 0
        Me.lstKoord.View = System.Windows.Forms.View.Details
        '
        'n_pp
        '
        Me.n_pp.Text = "№ з/п"
        Me.n_pp.Width = 54
        '
        'pX
        '
        Me.pX.Text = "Координата X"
        Me.pX.Width = 87
        '
        'pY
        '
        Me.pY.Text = "Координата Y"
        Me.pY.Width = 86
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lKoatu)
        Me.Panel4.Controls.Add(Me.lStatus)
        Me.Panel4.Controls.Add(Me.tZone)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.tKoordValue)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(594, 27)
        Me.Panel4.TabIndex = 1
        '
        'lStatus
        '
        Me.lStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lStatus.ForeColor = System.Drawing.Color.Purple
        Me.lStatus.Location = New System.Drawing.Point(108, 4)
        Me.lStatus.Name = "lStatus"
        Me.lStatus.Size = New System.Drawing.Size(112, 16)
        Me.lStatus.TabIndex = 5
        Me.lStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tZone
        '
        Me.tZone.Location = New System.Drawing.Point(352, 4)
        Me.tZone.Name = "tZone"
        Me.tZone.Size = New System.Drawing.Size(44, 20)
        Me.tZone.TabIndex = 4
        Me.tZone.Text = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(224, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Кадастрова зона"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tKoordValue
        '
        Me.tKoordValue.Location = New System.Drawing.Point(2, 2)
        Me.tKoordValue.Name = "tKoordValue"
        Me.tKoordValue.Size = New System.Drawing.Size(102, 20)
        Me.tKoordValue.TabIndex = 0
        Me.tKoordValue.Text = ""
        '
        'ToolBar2
        '
        Me.ToolBar2.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar2.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.bXPlus, Me.bXMinus, Me.bYP, Me.bYPlus, Me.bYMinus, Me.ToolBarButton12, Me.tbPP})
        Me.ToolBar2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ToolBar2.DropDownArrows = True
        Me.ToolBar2.ImageList = Me.ImageList2
        Me.ToolBar2.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.ShowToolTips = True
        Me.ToolBar2.Size = New System.Drawing.Size(594, 28)
        Me.ToolBar2.TabIndex = 0
        '
        'bXPlus
        '
        Me.bXPlus.ImageIndex = 1
        Me.bXPlus.Tag = "bXPlus"
        '
        'bXMinus
        '
        Me.bXMinus.ImageIndex = 0
        Me.bXMinus.Tag = "bXMinus"
        '
        'bYP
        '
        Me.bYP.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'bYPlus
        '
        Me.bYPlus.ImageIndex = 3
        Me.bYPlus.Tag = "bYPlus"
        '
        'bYMinus
        '
        Me.bYMinus.ImageIndex = 2
        Me.bYMinus.Tag = "bYMinus"
        '
        'ToolBarButton12
        '
        Me.ToolBarButton12.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbPP
        '
        Me.tbPP.Tag = "tbPP"
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Файли IN4 |*.in4|Файли IN4 (ДЗК) |*.in4"
        Me.OpenFileDialog1.Multiselect = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Файли IN4|*.in4"
        '
        'tmr
        '
        Me.tmr.Interval = 30
        '
        'DataReg
        '
        Me.DataReg.DataSetName = "NewDataSet"
        Me.DataReg.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DataReg.Tables.AddRange(New System.Data.DataTable() {Me.DataTable7, Me.DataTable8, Me.DataTable9, Me.DataTable10})
        '
        'DataTable7
        '
        Me.DataTable7.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn45})
        Me.DataTable7.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable7.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn42}
        Me.DataTable7.TableName = "pkt"
        '
        'DataColumn42
        '
        Me.DataColumn42.AllowDBNull = False
        Me.DataColumn42.AutoIncrement = True
        Me.DataColumn42.AutoIncrementSeed = 1
        Me.DataColumn42.ColumnName = "id"
        Me.DataColumn42.DataType = GetType(System.Int32)
        '
        'DataColumn43
        '
        Me.DataColumn43.ColumnName = "x"
        Me.DataColumn43.DataType = GetType(System.Double)
        '
        'DataColumn44
        '
        Me.DataColumn44.ColumnName = "y"
        Me.DataColumn44.DataType = GetType(System.Double)
        '
        'DataColumn45
        '
        Me.DataColumn45.ColumnName = "pn"
        '
        'DataTable8
        '
        Me.DataTable8.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn46, Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53, Me.DataColumn54, Me.DataColumn55, Me.DataColumn56, Me.DataColumn57, Me.DataColumn58, Me.DataColumn59, Me.DataColumn60, Me.DataColumn61, Me.DataColumn62, Me.DataColumn63, Me.DataColumn64, Me.DataColumn65, Me.DataColumn66, Me.DataColumn67, Me.DataColumn68, Me.DataColumn106})
        Me.DataTable8.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable8.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn46}
        Me.DataTable8.TableName = "parcel"
        '
        'DataColumn46
        '
        Me.DataColumn46.AllowDBNull = False
        Me.DataColumn46.AutoIncrement = True
        Me.DataColumn46.AutoIncrementSeed = 1
        Me.DataColumn46.ColumnName = "id"
        Me.DataColumn46.DataType = GetType(System.Int32)
        '
        'DataColumn47
        '
        Me.DataColumn47.ColumnName = "ad"
        Me.DataColumn47.DefaultValue = "-"
        '
        'DataColumn48
        '
        Me.DataColumn48.ColumnName = "area"
        Me.DataColumn48.DataType = GetType(System.Double)
        Me.DataColumn48.DefaultValue = 0
        '
        'DataColumn49
        '
        Me.DataColumn49.ColumnName = "perimetr"
        Me.DataColumn49.DataType = GetType(System.Double)
        Me.DataColumn49.DefaultValue = 0
        '
        'DataColumn50
        '
        Me.DataColumn50.ColumnName = "sc"
        Me.DataColumn50.DefaultValue = "0"
        '
        'DataColumn51
        '
        Me.DataColumn51.ColumnName = "pv"
        Me.DataColumn51.DefaultValue = "В"
        '
        'DataColumn52
        '
        Me.DataColumn52.ColumnName = "tx"
        Me.DataColumn52.DefaultValue = "-"
        '
        'DataColumn53
        '
        Me.DataColumn53.ColumnName = "kk"
        Me.DataColumn53.DefaultValue = "0"
        '
        'DataColumn54
        '
        Me.DataColumn54.ColumnName = "fl"
        Me.DataColumn54.DefaultValue = "1"
        '
        'DataColumn55
        '
        Me.DataColumn55.ColumnName = "pf"
        Me.DataColumn55.DefaultValue = "-"
        '
        'DataColumn56
        '
        Me.DataColumn56.ColumnName = "cv"
        Me.DataColumn56.DefaultValue = "-"
        '
        'DataColumn57
        '
        Me.DataColumn57.ColumnName = "cp"
        Me.DataColumn57.DefaultValue = "-"
        '
        'DataColumn58
        '
        Me.DataColumn58.ColumnName = "lm"
        Me.DataColumn58.DefaultValue = "-"
        '
        'DataColumn59
        '
        Me.DataColumn59.ColumnName = "pz"
        Me.DataColumn59.DefaultValue = "-"
        '
        'DataColumn60
        '
        Me.DataColumn60.ColumnName = "kz"
        Me.DataColumn60.DataType = GetType(System.Int32)
        Me.DataColumn60.DefaultValue = 0
        '
        'DataColumn61
        '
        Me.DataColumn61.ColumnName = "td"
        Me.DataColumn61.DefaultValue = "-"
        '
        'DataColumn62
        '
        Me.DataColumn62.ColumnName = "bool"
        Me.DataColumn62.DataType = GetType(System.Boolean)
        Me.DataColumn62.DefaultValue = True
        '
        'DataColumn63
        '
        Me.DataColumn63.ColumnName = "ls"
        Me.DataColumn63.DefaultValue = "-"
        '
        'DataColumn64
        '
        Me.DataColumn64.ColumnName = "le"
        Me.DataColumn64.DefaultValue = "-"
        '
        'DataColumn65
        '
        Me.DataColumn65.ColumnName = "tm"
        Me.DataColumn65.DefaultValue = "-"
        '
        'DataColumn66
        '
        Me.DataColumn66.ColumnName = "actual"
        Me.DataColumn66.DataType = GetType(System.Boolean)
        '
        'DataColumn67
        '
        Me.DataColumn67.ColumnName = "zn"
        Me.DataColumn67.DataType = GetType(System.Int32)
        Me.DataColumn67.DefaultValue = 0
        '
        'DataColumn68
        '
        Me.DataColumn68.ColumnName = "sl"
        Me.DataColumn68.DefaultValue = "-"
        '
        'DataColumn106
        '
        Me.DataColumn106.ColumnName = "used"
        Me.DataColumn106.DataType = GetType(Byte)
        Me.DataColumn106.DefaultValue = CType(0, Byte)
        '
        'DataTable9
        '
        Me.DataTable9.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn69, Me.DataColumn70, Me.DataColumn71, Me.DataColumn85, Me.DataColumn86, Me.DataColumn87, Me.DataColumn88, Me.DataColumn89, Me.DataColumn90, Me.DataColumn91, Me.DataColumn92, Me.DataColumn93, Me.DataColumn94})
        Me.DataTable9.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable9.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn69}
        Me.DataTable9.TableName = "ownship"
        '
        'DataColumn69
        '
        Me.DataColumn69.AllowDBNull = False
        Me.DataColumn69.AutoIncrement = True
        Me.DataColumn69.AutoIncrementSeed = 1
        Me.DataColumn69.ColumnName = "id"
        Me.DataColumn69.DataType = GetType(System.Int32)
        '
        'DataColumn70
        '
        Me.DataColumn70.ColumnName = "nm"
        Me.DataColumn70.DefaultValue = "-"
        '
        'DataColumn71
        '
        Me.DataColumn71.ColumnName = "au"
        Me.DataColumn71.DefaultValue = "-"
        '
        'DataColumn85
        '
        Me.DataColumn85.ColumnName = "parcel_id"
        Me.DataColumn85.DataType = GetType(System.Int32)
        Me.DataColumn85.DefaultValue = 0
        '
        'DataColumn86
        '
        Me.DataColumn86.ColumnName = "kf"
        Me.DataColumn86.DefaultValue = "-"
        '
        'DataColumn87
        '
        Me.DataColumn87.ColumnName = "tv"
        Me.DataColumn87.DefaultValue = "Ф"
        '
        'DataColumn88
        '
        Me.DataColumn88.ColumnName = "dn"
        Me.DataColumn88.DefaultValue = "-"
        '
        'DataColumn89
        '
        Me.DataColumn89.ColumnName = "gr"
        Me.DataColumn89.DefaultValue = "804,Україна"
        '
        'DataColumn90
        '
        Me.DataColumn90.ColumnName = "ns"
        Me.DataColumn90.DefaultValue = "-"
        '
        'DataColumn91
        '
        Me.DataColumn91.ColumnName = "fg"
        Me.DataColumn91.DefaultValue = "-"
        '
        'DataColumn92
        '
        Me.DataColumn92.ColumnName = "ed"
        Me.DataColumn92.DefaultValue = "-"
        '
        'DataColumn93
        '
        Me.DataColumn93.ColumnName = "rs"
        Me.DataColumn93.DefaultValue = "-"
        '
        'DataColumn94
        '
        Me.DataColumn94.ColumnName = "pp"
        Me.DataColumn94.DefaultValue = "-"
        '
        'DataTable10
        '
        Me.DataTable10.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn95, Me.DataColumn96, Me.DataColumn97, Me.DataColumn98, Me.DataColumn99})
        Me.DataTable10.Constraints.AddRange(New System.Data.Constraint() {New System.Data.UniqueConstraint("Constraint1", New String() {"id"}, True)})
        Me.DataTable10.PrimaryKey = New System.Data.DataColumn() {Me.DataColumn95}
        Me.DataTable10.TableName = "point"
        '
        'DataColumn95
        '
        Me.DataColumn95.AllowDBNull = False
        Me.DataColumn95.AutoIncrement = True
        Me.DataColumn95.AutoIncrementSeed = 1
        Me.DataColumn95.ColumnName = "id"
        Me.DataColumn95.DataType = GetType(System.Int32)
        '
        'DataColumn96
        '
        Me.DataColumn96.ColumnName = "obj_type"
        Me.DataColumn96.DataType = GetType(System.Byte)
        '
        'DataColumn97
        '
        Me.DataColumn97.ColumnName = "obj_id"
        Me.DataColumn97.DataType = GetType(System.Int32)
        '
        'DataColumn98
        '
        Me.DataColumn98.ColumnName = "point_id"
        Me.DataColumn98.DataType = GetType(System.Int32)
        '
        'DataColumn99
        '
        Me.DataColumn99.ColumnName = "point_pp"
        Me.DataColumn99.DataType = GetType(System.Int32)
        '
        'tmrMnu
        '
        Me.tmrMnu.Interval = 200
        '
        'lKoatu
        '
        Me.lKoatu.BackColor = System.Drawing.Color.LemonChiffon
        Me.lKoatu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lKoatu.ForeColor = System.Drawing.Color.Blue
        Me.lKoatu.HideSelection = False
        Me.lKoatu.Location = New System.Drawing.Point(400, 4)
        Me.lKoatu.Name = "lKoatu"
        Me.lKoatu.ReadOnly = True
        Me.lKoatu.Size = New System.Drawing.Size(184, 20)
        Me.lKoatu.TabIndex = 6
        Me.lKoatu.Text = ""
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(840, 577)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.stBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Обмінні файли"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.mData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.mTabInfo.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.mTabGraf.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.grSel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.DataReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
