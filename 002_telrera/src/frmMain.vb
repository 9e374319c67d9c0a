Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' These WithEvents fields link to any Handles clause that names them. Assigning a new instance
    ''' moves those handlers to it, and assigning Nothing detaches them. Friend makes each one
    ''' reachable from anywhere in the assembly, so renaming a field also means renaming every
    ''' Handles clause and outside reference to it.
    ''' </summary>
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn46 As System.Data.DataColumn
    ''' <summary>
    ''' Each DataColumn belongs to at most one DataTable at a time, and adding it to a second table
    ''' throws. Keep every column field tied to the one table it was built for.
    ''' </summary>
    Friend WithEvents DataTable8 As System.Data.DataTable
    Friend WithEvents DataColumn45 As System.Data.DataColumn
    Friend WithEvents DataColumn44 As System.Data.DataColumn
    Friend WithEvents DataColumn43 As System.Data.DataColumn
    Friend WithEvents DataColumn42 As System.Data.DataColumn
    Friend WithEvents DataTable7 As System.Data.DataTable
    Friend WithEvents DataReg As System.Data.DataSet
    Friend WithEvents mnuUgd As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents lInf As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly. A long handler freezes the form while it runs.
    ''' </summary>
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    ''' <summary>
    ''' Radio buttons with AutoCheck on clear each other only inside the same parent container. The
    ''' GroupBox or Panel holding each one decides which of these exclude one another.
    ''' </summary>
    Friend WithEvents rSel As System.Windows.Forms.RadioButton
    Friend WithEvents tbPaste As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCopy As System.Windows.Forms.ToolBarButton
    Friend WithEvents dilNum As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Column headers such as dilNum are only drawn when the ListView is in Details view.
    ''' </summary>
    Friend WithEvents lstDil As System.Windows.Forms.ListView
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Splitter resizes the control docked just ahead of it on the same edge. The docking order
    ''' in the parent's Controls collection therefore decides which panel each splitter moves.
    ''' </summary>
    Friend WithEvents Splitter8 As System.Windows.Forms.Splitter
    Friend WithEvents vD As System.Windows.Forms.RadioButton
    Friend WithEvents vV As System.Windows.Forms.RadioButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuRegDzk As System.Windows.Forms.MenuItem
    Friend WithEvents DataColumn50 As System.Data.DataColumn
    Friend WithEvents mnuDzkReg As System.Windows.Forms.MenuItem
    Friend WithEvents DataColumn51 As System.Data.DataColumn
    Friend WithEvents DataColumn52 As System.Data.DataColumn
    Friend WithEvents DataColumn53 As System.Data.DataColumn
    Friend WithEvents DataColumn54 As System.Data.DataColumn
    Friend WithEvents DataColumn55 As System.Data.DataColumn
    Friend WithEvents DataColumn56 As System.Data.DataColumn
    Friend WithEvents DataColumn57 As System.Data.DataColumn
    Friend WithEvents DataColumn58 As System.Data.DataColumn
    Friend WithEvents DataColumn59 As System.Data.DataColumn
    Friend WithEvents DataColumn60 As System.Data.DataColumn
    Friend WithEvents DataColumn61 As System.Data.DataColumn
    Friend WithEvents DataColumn62 As System.Data.DataColumn
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents DataColumn63 As System.Data.DataColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Splitter7 As System.Windows.Forms.Splitter
    Friend WithEvents bOut As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bIn As System.Windows.Forms.ToolBarButton
    Friend WithEvents bDel As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents bOk As System.Windows.Forms.Button
    ''' <summary>
    ''' mData and DataReg are separate DataSets. A table can belong to only one DataSet, so moving
    ''' rows between them means copying or importing them, not re-parenting the table.
    ''' </summary>
    Friend WithEvents mData As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    ''' <summary>
    ''' A ToolBar raises a single ButtonClick event for all its buttons. Handlers can tell buttons
    ''' apart by comparing e.Button with the ToolBarButton fields declared here.
    ''' </summary>
    Friend WithEvents tbServ As System.Windows.Forms.ToolBar
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFSave As System.Windows.Forms.MenuItem
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataTable4 As System.Data.DataTable
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataTable5 As System.Data.DataTable
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents DataColumn34 As System.Data.DataColumn
    Friend WithEvents DataColumn35 As System.Data.DataColumn
    Friend WithEvents stBar As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' StatusBarPanel text shows only while the StatusBar's ShowPanels is True. Otherwise only
    ''' StatusBar.Text is drawn and pStr and pStatus stay hidden.
    ''' </summary>
    Friend WithEvents pStr As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents mTabInfo As System.Windows.Forms.TabPage
    Friend WithEvents mTabGraf As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuMe As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar2 As System.Windows.Forms.ToolBar
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' lstKoord and lstInfo need Details view to show the n_pp, pX, pY, sKey, sValue and sComm
    ''' columns. Sub-item order follows the order of the ColumnHeaders.
    ''' </summary>
    Friend WithEvents lstKoord As System.Windows.Forms.ListView
    Friend WithEvents tKoordValue As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lstInfo As System.Windows.Forms.ListView
    Friend WithEvents pict As System.Windows.Forms.PictureBox
    Friend WithEvents n_pp As System.Windows.Forms.ColumnHeader
    Friend WithEvents pX As System.Windows.Forms.ColumnHeader
    Friend WithEvents pY As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbStr As System.Windows.Forms.ComboBox
    Friend WithEvents sKey As System.Windows.Forms.ColumnHeader
    Friend WithEvents sValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn72 As System.Data.DataColumn
    Friend WithEvents DataColumn73 As System.Data.DataColumn
    Friend WithEvents DataColumn74 As System.Data.DataColumn
    Friend WithEvents cmbOper As System.Windows.Forms.ComboBox
    Friend WithEvents rNoGet As System.Windows.Forms.RadioButton
    Friend WithEvents tSelVal As System.Windows.Forms.TextBox
    Friend WithEvents rGet As System.Windows.Forms.RadioButton
    Friend WithEvents DataColumn49 As System.Data.DataColumn
    Friend WithEvents cmbValKey As System.Windows.Forms.ComboBox
    Friend WithEvents grSel As System.Windows.Forms.GroupBox
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents pbMapa As System.Windows.Forms.PictureBox
    Friend WithEvents mnuServ As System.Windows.Forms.MenuItem
    Friend WithEvents tbAuto As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuExel As System.Windows.Forms.MenuItem
    Friend WithEvents tbExel As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbKK As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuKK As System.Windows.Forms.MenuItem
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents prBar As myProgress.myProgr
    Friend WithEvents DataColumn75 As System.Data.DataColumn
    Friend WithEvents DataColumn76 As System.Data.DataColumn
    Friend WithEvents DataColumn77 As System.Data.DataColumn
    Friend WithEvents DataColumn78 As System.Data.DataColumn
    Friend WithEvents DataColumn79 As System.Data.DataColumn
    Friend WithEvents DataColumn80 As System.Data.DataColumn
    Friend WithEvents DataColumn81 As System.Data.DataColumn
    Friend WithEvents DataColumn82 As System.Data.DataColumn
    Friend WithEvents DataColumn83 As System.Data.DataColumn
    Friend WithEvents DataColumn84 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tbInfo As System.Windows.Forms.ToolBar
    Friend WithEvents bEditInfo As System.Windows.Forms.ToolBarButton
    Friend WithEvents sComm As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents bFileOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuTerra As System.Windows.Forms.MenuItem
    Friend WithEvents bSaveFile As System.Windows.Forms.ToolBarButton
    Friend WithEvents bTerra As System.Windows.Forms.ToolBarButton
    Friend WithEvents bFillForAll As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents bExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents bXPlus As System.Windows.Forms.ToolBarButton
    Friend WithEvents bXMinus As System.Windows.Forms.ToolBarButton
    Friend WithEvents bYP As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents bYPlus As System.Windows.Forms.ToolBarButton
    Friend WithEvents bYMinus As System.Windows.Forms.ToolBarButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuZmist As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReg As System.Windows.Forms.MenuItem
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataTable6 As System.Data.DataTable
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChek As System.Windows.Forms.MenuItem
    Friend WithEvents mnuErrList As System.Windows.Forms.MenuItem
    Friend WithEvents bChek As System.Windows.Forms.ToolBarButton
    Friend WithEvents bShowErr As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbReg As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbDzk As System.Windows.Forms.ToolBarButton
    Friend WithEvents DataColumn33 As System.Data.DataColumn
    Friend WithEvents DataColumn36 As System.Data.DataColumn
    Friend WithEvents DataColumn37 As System.Data.DataColumn
    Friend WithEvents pStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tZone As System.Windows.Forms.TextBox
    Friend WithEvents DataColumn38 As System.Data.DataColumn
    Friend WithEvents DataColumn39 As System.Data.DataColumn
    Friend WithEvents lStatus As System.Windows.Forms.Label
    Friend WithEvents mnuServise As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUmPozn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents cMnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents cMnuAll As System.Windows.Forms.MenuItem
    Friend WithEvents cMnuR As System.Windows.Forms.MenuItem
    Friend WithEvents cMnuDzk As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuKartka As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbKart As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelect As System.Windows.Forms.MenuItem
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbFind As System.Windows.Forms.ToolBarButton
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents DataColumn64 As System.Data.DataColumn
    Friend WithEvents DataColumn65 As System.Data.DataColumn
    Friend WithEvents DataColumn66 As System.Data.DataColumn
    Friend WithEvents DataColumn67 As System.Data.DataColumn
    Friend WithEvents DataColumn68 As System.Data.DataColumn
    Friend WithEvents DataTable9 As System.Data.DataTable
    Friend WithEvents DataColumn69 As System.Data.DataColumn
    Friend WithEvents DataColumn70 As System.Data.DataColumn
    Friend WithEvents DataColumn71 As System.Data.DataColumn
    Friend WithEvents DataColumn85 As System.Data.DataColumn
    Friend WithEvents DataColumn86 As System.Data.DataColumn
    Friend WithEvents DataColumn87 As System.Data.DataColumn
    Friend WithEvents DataColumn88 As System.Data.DataColumn
    Friend WithEvents DataColumn89 As System.Data.DataColumn
    Friend WithEvents DataColumn90 As System.Data.DataColumn
    Friend WithEvents DataColumn91 As System.Data.DataColumn
    Friend WithEvents DataColumn92 As System.Data.DataColumn
    Friend WithEvents DataColumn93 As System.Data.DataColumn
    Friend WithEvents DataColumn94 As System.Data.DataColumn
    Friend WithEvents DataTable10 As System.Data.DataTable
    Friend WithEvents DataColumn95 As System.Data.DataColumn
    Friend WithEvents DataColumn96 As System.Data.DataColumn
    Friend WithEvents DataColumn97 As System.Data.DataColumn
    Friend WithEvents DataColumn98 As System.Data.DataColumn
    Friend WithEvents DataColumn99 As System.Data.DataColumn
    Friend WithEvents mnuAddFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents tmrMnu As System.Windows.Forms.Timer
    Friend WithEvents bGetKK As System.Windows.Forms.Button
    Friend WithEvents bSetKK As System.Windows.Forms.Button
    Friend WithEvents DataColumn109 As System.Data.DataColumn
    Friend WithEvents mnuDelPart As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArt As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbClear As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbClearK As System.Windows.Forms.ToolBarButton
    Friend WithEvents DataColumn106 As System.Data.DataColumn
    Friend WithEvents mnuChange As System.Windows.Forms.MenuItem
    Friend WithEvents tbAutoFill As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuParcelToExel As System.Windows.Forms.MenuItem
    Friend WithEvents DataColumn100 As System.Data.DataColumn
    Friend WithEvents bOrenda As System.Windows.Forms.Button
    Friend WithEvents DataTable11 As System.Data.DataTable
    Friend WithEvents DataColumn101 As System.Data.DataColumn
    Friend WithEvents DataColumn102 As System.Data.DataColumn
    Friend WithEvents DataColumn103 As System.Data.DataColumn
    Friend WithEvents DataColumn104 As System.Data.DataColumn
    Friend WithEvents DataColumn105 As System.Data.DataColumn
    Friend WithEvents bDelOrenda As System.Windows.Forms.Button
    Friend WithEvents DataColumn107 As System.Data.DataColumn
    Friend WithEvents DataColumn108 As System.Data.DataColumn
    Friend WithEvents fDir As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton12 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPP As System.Windows.Forms.ToolBarButton
    Friend WithEvents b2 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Button
    Friend WithEvents lKoatu As System.Windows.Forms.TextBox
#End Region

#Region " Variables "
    ''' <summary>
    ''' A Public Int32 field starts at 0. Until code assigns it, 0 cannot be told apart from a real
    ''' value of 0.
    ''' </summary>
    Public idKoord As Int32
    ''' <summary>
    ''' zn is declared without bounds, so it is Nothing until a ReDim or assignment. Reading
    ''' zn.Length or any element before then throws NullReferenceException.
    ''' </summary>
    Public zn() As Integer
    ''' <summary>
    ''' These three Booleans start as False each time the form is created, because Visual Basic
    ''' zero-initialises class fields.
    ''' </summary>
    Private bSort As Boolean
    Private bCheker As Boolean
    Private blic As Boolean
    ''' <summary>
    ''' iArt and iPkt are both Integer and start at 0. Incrementing either past Int32.MaxValue
    ''' throws OverflowException when integer overflow checks are on, which is the Visual Basic
    ''' default.
    ''' </summary>
    Private iArt, iPkt As Integer
#End Region


End Class
