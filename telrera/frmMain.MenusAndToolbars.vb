' Handles the main form's toolbar and menu commands over the shared DataSet mData: registration,
' checking parcels and listing their errors, saving, shifting coordinates and editing the values
' shown in lstInfo and lstDil. The toolbar handler routes each button by its Tag to a menu Click
' handler, so both paths run the same code. Shared fields carry state between handlers:
' CurrentButton picks the mode for editing, checking and saving, iMyKode (set from iProgramm on
' registration) picks the save path, and iChekCount numbers each check for the error list's title.
' The error list and RedrawLst both read the bool flag of each parcel row, and RedrawLst runs
' right after each check.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub tbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick
        ' Tag is an Object, so each Case compares it late-bound with the string; a button whose
        ' Tag matches no case does nothing.
        Select Case e.Button.Tag
            Case "bFileOpen"
                mnuFOpen_Click(sender, e)
            Case "bTerra"
                mnuTerra_Click(sender, e)
            ' bExit ends the process at once through End, so no FormClosing handlers run and
            ' nothing is saved.
            Case "bExit"
                End
            Case "bSaveFile"
                mnuFSave_Click(sender, e)
            Case "bShowErr"
                mnuErrList_Click(sender, e)
            Case "bChek"
                mnuChek_Click(sender, e)
            Case "tbKart"
                mnuKartka_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Edits the value of the double-clicked lstInfo row. The row's Tag holds an id followed by a
    ''' two-character key, e.g. "17pv": Val reads 17 as mainId and the last two characters give "pv"
    ''' as mainKey. The pv field is handled here against the parcel table; every other key goes to
    ''' EditInfo.
    ''' </summary>
    Private Sub lstInfo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstInfo.DoubleClick
        Dim rowz() As DataRow
        Dim rr As DataRow

        If lstInfo.SelectedItems.Count > 0 Then
            mainKey = CType(lstInfo.SelectedItems(0).Tag, String)
            ' An empty Tag leaves mainKey empty, and mainId, mainVal and myComment keep what the
            ' previous edit left, so the call falls through to EditInfo with those values.
            If mainKey.Length > 0 Then
                mainVal = lstInfo.SelectedItems(0).SubItems(1).Text
                myComment = lstInfo.SelectedItems(0).SubItems(2).Text
                mainKey = mainKey.Substring(mainKey.Length - 2, 2)
                mainId = Val(lstInfo.SelectedItems(0).Tag)
            End If
            If mainKey = "pv" Then
                ' The id filter returns the parcel rows for this id; each branch below changes
                ' only the first of them, as each loop exits after one row.
                rowz = mData.Tables("parcel").Select("id=" & mainId)
                ' In mode 1 the value is a two-state flag: a double-click turns "В" into "К", and
                ' any other value, including an empty one, into "В".
                If CurrentButton = 1 Then
                    If mainVal = "В" Then
                        mainVal = "К"
                        lstInfo.SelectedItems(0).SubItems(1).Text = "К"
                        For Each rr In rowz
                            rr.Item("pv") = "К"
                            Exit For
                        Next
                    Else
                        mainVal = ("В")
                        lstInfo.SelectedItems(0).SubItems(1).Text = "В"
                        For Each rr In rowz
                            rr.Item("pv") = "В"
                            Exit For
                        Next
                    End If
                Else
                    ' In other modes DZK.EditPV is given the current value and DZK.PV is read
                    ' back; an empty result leaves both the list and the table unchanged.
                    DZK.EditPV(mainVal, Me)
                    NewValue = DZK.PV
                    If NewValue.Length > 0 Then
                        mainVal = NewValue
                        lstInfo.SelectedItems(0).SubItems(1).Text = mainVal
                        For Each rr In rowz
                            rr.Item("pv") = mainVal
                            Exit For
                        Next
                    End If
                End If
            Else
                ' Every other key is passed on together with both list controls and parcelId.
                EditInfo(mData, mainKey, mainId, mainVal, Me, lstInfo, parcelId, myComment, lstDil)
            End If
        Else
            ' With no selection the shared fields are reset, so nothing from the previous row
            ' stays in mainKey, mainId or mainVal.
            mainKey = ""
            mainId = 0
            mainVal = ""
        End If

    End Sub

    ''' <summary>
    ''' Shows frmTerra modally with iOper 1; only after it closes is koatu reformatted and shown in
    ''' the label.
    ''' </summary>
    Private Sub mnuTerra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTerra.Click
        Dim Terra As New frmTerra
        Terra.iOper = 1
        Terra.ShowDialog(Me)
        ' The code is padded to ten digits, so 510100000 becomes "0510100000", and an empty code
        ' becomes "0000000000".
        koatu = Val(koatu).ToString("0000000000")
        lKoatu.Text = "КОАТУ: " & koatu
    End Sub

    ''' <summary>
    ''' Handles the coordinate toolbar: four buttons shift every point by the amount typed in
    ''' tKoordValue, and tbPP reformats the pp field of each ownship row.
    ''' </summary>
    Private Sub ToolBar2_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick
        Try
            ' Val accepts only a period as the decimal point, so the comma that the key filter
            ' lets in is read as one: "12,5" gives 12.5.
            Dim dShift As Double = Val(tKoordValue.Text.Replace(",", "."))
            Select Case e.Button.Tag
                Case "bXPlus"
                    ReKoord(dShift, "x"c, "+"c)
                Case "bXMinus"
                    ReKoord(dShift, "x"c, "-"c)
                Case "bYPlus"
                    ReKoord(dShift, "y"c, "+"c)
                Case "bYMinus"
                    ReKoord(dShift, "y"c, "-"c)
                Case "tbPP"
                    Dim row As DataRow
                    Dim eInfo As String
                    For Each row In mData.Tables("ownship").Rows
                        ' CType fails on a DBNull pp, and the Catch then reports the whole
                        ' operation as failed, though rows handled before it are already changed.
                        eInfo = CType(row.Item("pp"), String)
                        ' A pp longer than three characters with no space gets one after its first
                        ' two characters: "AB1234" becomes "AB 1234". Values that already hold a
                        ' space, or are three characters or shorter, are left as they are.
                        If eInfo.Length > 3 Then
                            Dim s() As String = eInfo.Split(" "c)
                            If s.Length < 2 Then
                                eInfo = eInfo.Substring(0, 2) & " " & eInfo.Substring(2, eInfo.Length - 2)
                                row.Item("pp") = eInfo
                            End If
                        End If
                    Next
            End Select
        Catch
            ' Any exception, from a shift or from the pp loop, ends in this one general failure
            ' message.
            MsgBox("Операцію не було здійснено", MsgBoxStyle.Critical, "Обмінний файл")
        End Try
    End Sub

    ''' <summary>
    ''' Adds or subtracts mVal in column x or y of every pkt row, then applies the same change to
    ''' the matching lstKoord column (subitem 1 for x, 2 for y), so the table and the list shift
    ''' together without the list being refilled. Example: shifting x by 12.5 with "+" turns 100.5
    ''' into 113 in both places.
    ''' </summary>
    Private Sub ReKoord(ByVal mVal As Double, ByVal kChar As Char, ByVal oChar As Char)
        Dim pktRow As DataRow
        Dim rowz() As DataRow
        Dim lstItem As ListViewItem
        ' A zero shift is refused with a message instead of running through every row for no
        ' change.
        If mVal <> 0 Then
            ' Select() with no filter returns every row of pkt, so all points are shifted.
            rowz = mData.Tables("pkt").Select()
            Select Case oChar
                Case "+"c
                    For Each pktRow In rowz
                        ' The column is named by the axis character itself, "x" or "y", and the
                        ' Object cell value is added late-bound.
                        pktRow.Item(CType(kChar, String)) = pktRow.Item(CType(kChar, String)) + mVal
                    Next
                    Select Case kChar
                        Case "x"c
                            For Each lstItem In lstKoord.Items
                                ' The list text is parsed again instead of being reread from the
                                ' table; CDbl reads it in the culture that wrote it, so a fraction
                                ' after a decimal comma is kept.
                                lstItem.SubItems(1).Text = (CDbl(lstItem.SubItems(1).Text) + mVal).ToString
                            Next
                        Case "y"c
                            For Each lstItem In lstKoord.Items
                                lstItem.SubItems(2).Text = (CDbl(lstItem.SubItems(2).Text) + mVal).ToString
                            Next
                    End Select
                Case "-"c
                    For Each pktRow In rowz
                        pktRow.Item(CType(kChar, String)) = pktRow.Item(CType(kChar, String)) - mVal
                    Next
                    Select Case kChar
                        Case "x"c
                            For Each lstItem In lstKoord.Items
                                lstItem.SubItems(1).Text = (CDbl(lstItem.SubItems(1).Text) - mVal).ToString
                            Next
                        Case "y"c
                            For Each lstItem In lstKoord.Items
                                lstItem.SubItems(2).Text = (CDbl(lstItem.SubItems(2).Text) - mVal).ToString
                            Next
                    End Select
            End Select
        Else
            MsgBox("Значення не повинно дорівнювати 0 !!!", MsgBoxStyle.Critical, "Обмінний файл")
        End If
    End Sub


    Private Sub tKoordValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tKoordValue.TextChanged
    End Sub

    ''' <summary>
    ''' Lets through only digits, backspace (8), comma (44) and period (46); every other key is
    ''' swallowed. More than one separator can still be typed, and Val then stops at the second:
    ''' "1,2.3" becomes "1.2.3" and gives 1.2.
    ''' </summary>
    Private Sub tKoordValue_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tKoordValue.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57
                e.Handled = False
            Case Is = 8
                e.Handled = False
            Case Is = 44, 46
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Saves the loaded data; nothing is written without parcel rows. With iMyKode set, mode 1
    ''' writes one file chosen in a save dialog, and other modes write files into a chosen folder,
    ''' either for the district land resources office (SaveFileRegion) or for the DZK centre
    ''' (SaveFileDZK). Without it, SaveFileTr or SaveFileDZKtr runs with no dialog here.
    ''' </summary>
    Private Sub mnuFSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFSave.Click
        Dim frmSaver As New frmPage
        Dim rCanceler As Boolean
        Dim mLine As String
        If mData.Tables("parcel").Rows.Count > 0 Then
            If iMyKode Then
                If CurrentButton = 1 Then
                    ' A remembered folder that no longer exists falls back to C:\, and that is
                    ' stored as LastPath at once.
                    If Not System.IO.Directory.Exists(sSavePath) Then
                        sSavePath = "C:\"
                        SetNewParameter("LastPath", sSavePath)
                    End If
                    SaveFileDialog1.InitialDirectory = sSavePath
                    If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                        ' The folder of the chosen file is remembered with a trailing backslash:
                        ' choosing D:\out\data stores D:\out\.
                        sSavePath = Path.GetDirectoryName(SaveFileDialog1.FileName)
                        If sSavePath.Substring(sSavePath.Length - 1, 1) <> "\" Then
                            sSavePath = sSavePath & "\"
                        End If
                        SetNewParameter("LastPath", sSavePath)
                        ' rbAdd is preselected and enabled here, while the folder branch below
                        ' forces rbNew and disables rbAdd; cancelling frmPage stops before
                        ' anything is written.
                        frmSaver.rbAdd.Checked = True
                        frmSaver.rbNew.Checked = False
                        frmSaver.rbAdd.Enabled = True
                        If frmSaver.ShowDialog(Me) = DialogResult.Cancel Then Exit Sub
                        Me.Cursor = Cursors.WaitCursor
                        SaveFile(SaveFileDialog1.FileName)
                        Me.Cursor = Cursors.Default
                        MsgBox("Файл: " & SaveFileDialog1.FileName & Chr(13) & "було успішно записано", MsgBoxStyle.OkOnly, "Мої вітання !!!")
                    End If
                Else
                    mLine = "Якщо ви бажаєте записати файл для здачі в районний (міський) відділ зем.ресурсів" & Chr(10) & Chr(13)
                    mLine = mLine & "Натисніть - 'Да'" & Chr(10) & Chr(13)
                    mLine = mLine & "Якщо ви бажаєте записати файли для здачі в підрозділ Центру ДЗК" & Chr(10) & Chr(13)
                    mLine = mLine & "Натисніть - 'Нет'" & Chr(10) & Chr(13)
                    mLine = mLine & "Якщо ви передумали записувати файли Натисніть - 'Отмена' :o)"
                    ' Yes selects SaveFileRegion (HowSave True), No selects SaveFileDZK (HowSave
                    ' False), and Cancel, which closing the box also returns, stops here.
                    Select Case MsgBox(mLine, MsgBoxStyle.YesNoCancel, "Додаткова інформація")
                        Case MsgBoxResult.Yes
                            rCanceler = False
                            HowSave = True
                        Case MsgBoxResult.No
                            rCanceler = False
                            HowSave = False
                        Case MsgBoxResult.Cancel
                            rCanceler = True
                            HowSave = True
                    End Select
                    If Not rCanceler Then
                        fDir.ShowNewFolderButton = True
                        fDir.Description = "Вкажіть місце збереження файлів *.in4"
                        If Not System.IO.Directory.Exists(sSavePath) Then
                            sSavePath = "C:\"
                            SetNewParameter("LastPath", sSavePath)
                        End If
                        fDir.SelectedPath = sSavePath
                        If fDir.ShowDialog() <> DialogResult.OK Then Exit Sub
                        ' sSavePath gets a trailing backslash but sMainPathFiles keeps the folder
                        ' as chosen: for D:\out they become D:\out\ and D:\out. A drive root such
                        ' as D:\ already ends in one and is kept as it is.
                        sSavePath = fDir.SelectedPath
                        If sSavePath.Substring(sSavePath.Length - 1, 1) <> "\" Then
                            sSavePath = sSavePath & "\"
                        End If
                        SetNewParameter("LastPath", sSavePath)
                        sMainPathFiles = fDir.SelectedPath
                        If sMainPathFiles.Length > 0 Then
                            frmSaver.rbAdd.Checked = False
                            frmSaver.rbNew.Checked = True
                            frmSaver.rbAdd.Enabled = False
                            frmSaver.ShowDialog(Me)
                            ' The result is read from the form's DialogResult after ShowDialog;
                            ' anything but Cancel goes on to write.
                            If frmSaver.DialogResult <> Windows.Forms.DialogResult.Cancel Then
                                Me.Cursor = Cursors.WaitCursor
                                If Not HowSave Then
                                    SaveFileDZK()
                                Else
                                    SaveFileRegion()
                                End If
                                Me.Cursor = Cursors.Default
                                MsgBox("Файли було збережено: " & sMainPathFiles, MsgBoxStyle.OkOnly, "Мої вітання !!!")
                            End If
                        End If
                    End If
                End If
            Else
                ' Without iMyKode no path is asked for here; the mode alone picks SaveFileTr or
                ' SaveFileDZKtr.
                If CurrentButton = 1 Then
                    Me.Cursor = Cursors.WaitCursor
                    SaveFileTr()
                    Me.Cursor = Cursors.Default
                Else
                    Me.Cursor = Cursors.WaitCursor
                    SaveFileDZKtr()
                    Me.Cursor = Cursors.Default
                End If
            End If
        Else
            MsgBox("Немає даних для запису", MsgBoxStyle.Critical, "Обмінний файл")
        End If

    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup

    End Sub


    Private Sub lstInfo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstInfo.MouseUp
    End Sub

    ''' <summary>
    ''' Shows frmReg, then calls GetRegValue and sets the state from iProgramm: 1 marks the program
    ''' registered (iMyKode True, which mnuFSave uses to pick its save path, and this menu item
    ''' disabled), 2 marks it as demo, and any other value gives the "(???)" title. Styles 0 and 16
    ''' are OkOnly and Critical.
    ''' </summary>
    Private Sub mnuReg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReg.Click
        Dim Reg As New frmReg
        Reg.ShowDialog(Me)
        GetRegValue()
        Select Case iProgramm
            Case 1
                iMyKode = True
                mnuReg.Enabled = False
                Me.Text = "Обмінні файли"
                MsgBox("Програму успішно зареєстровано !!!", 0, "Обмінний файл")
            Case 2
                iMyKode = False
                mnuReg.Enabled = True
                Me.Text = "Обмінні файли (DEMO)"
                MsgBox("Програму не було зареєстровано !!!", 16, "Обмінний файл")
            Case Else
                iMyKode = False
                mnuReg.Enabled = True
                Me.Text = "Обмінні файли (???)"
                MsgBox("Програму не було зареєстровано !!!", 16, "Обмінний файл")
        End Select
    End Sub

    ''' <summary>
    ''' Colors each lstDil item whose Tag's number equals the id of an actual parcel row: light
    ''' yellow when that row's bool is True, light pink when it is False. Items with no matching
    ''' actual row keep the color they had. Every parcel row is compared with every list item.
    ''' </summary>
    Private Sub RedrawLst()
        Dim dRow As DataRow
        Dim lstItem As ListViewItem
        Dim bColor As Boolean
        For Each dRow In mData.Tables("parcel").Rows
            If dRow.Item("bool") = True Then
                bColor = True
            Else
                bColor = False
            End If
            For Each lstItem In lstDil.Items
                If dRow.Item("actual") = True Then
                    If Val(lstItem.Tag) = dRow.Item("id") Then
                        If bColor Then
                            lstItem.BackColor = Color.LightYellow
                        Else
                            lstItem.BackColor = Color.LightPink
                        End If
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Checks all parcels. In mode 2 the user may ask for a check as for DZK (bCheker True);
    ''' bCheker is reset to False first, so an earlier choice does not carry over. iChekCount is
    ''' raised before the check, so the error list titles itself with this check's number.
    ''' </summary>
    Private Sub mnuChek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChek.Click
        Dim Chek As New frmChek
        If mData.Tables("parcel").Rows.Count > 0 Then
            bCheker = False
            If CurrentButton = 2 Then
                If MsgBox("Перевірку првести як для ДЗК...?", MsgBoxStyle.YesNo, "Додаткова інформація") = MsgBoxResult.Yes Then
                    bCheker = True
                End If
            End If
            iChekCount = iChekCount + 1
            Me.Cursor = Cursors.WaitCursor
            ' UbNull runs before ChekParcel, and RedrawLst then recolors lstDil from the bool and
            ' actual values as the check left them.
            UbNull()
            ChekParcel(mData, Chek, CurrentButton, bCheker)
            RedrawLst()
            Me.Cursor = Cursors.Default
        Else
            MsgBox("Немає даних для перевірки", MsgBoxStyle.Critical, "Обмінний файл")
        End If
    End Sub

    ''' <summary>
    ''' Builds and shows, without blocking, a list of problems. It starts with a line giving
    ''' DilForChek, then red lines for a koatu that kls.ChekTerra rejects and for a blank sOrgan,
    ''' sRaiZem or sGolova (whitespace alone counts as blank). Then, for each parcel whose bool is
    ''' False, it adds a red header with the parcel's sc number, followed by the comment of every
    ''' terr row with that parcel_id.
    ''' </summary>
    Private Sub mnuErrList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuErrList.Click
        Dim rlError As New frmErrors
        Dim listItem As New ListViewItem
        Dim pars As DataRow
        Dim sdata() As DataRow
        Dim ua As DataRow
        Try
            rlError.Text = "Список помилок. Перевірка № " & iChekCount
            listItem = New ListViewItem
            listItem.Text = "Перевірялось ділянок - " & DilForChek
            listItem.BackColor = Color.AliceBlue
            listItem.ForeColor = Color.Red
            rlError.ListView1.Items.Add(listItem)
            If Not kls.ChekTerra(koatu) Then
                listItem = New ListViewItem
                listItem.Text = "Невірно визначено КОАТУ"
                listItem.BackColor = Color.AliceBlue
                listItem.ForeColor = Color.Red
                rlError.ListView1.Items.Add(listItem)
            End If
            If sOrgan.Trim.Length = 0 Then
                listItem = New ListViewItem
                listItem.Text = "Не визначено організацію-виконавця"
                listItem.BackColor = Color.AliceBlue
                listItem.ForeColor = Color.Red
                rlError.ListView1.Items.Add(listItem)
            End If
            If sRaiZem.Trim.Length = 0 Then
                listItem = New ListViewItem
                listItem.Text = "Не визначено ПІБ Райзема"
                listItem.BackColor = Color.AliceBlue
                listItem.ForeColor = Color.Red
                rlError.ListView1.Items.Add(listItem)
            End If
            If sGolova.Trim.Length = 0 Then
                listItem = New ListViewItem
                listItem.Text = "Не визначено ПІБ Голови"
                listItem.BackColor = Color.AliceBlue
                listItem.ForeColor = Color.Red
                rlError.ListView1.Items.Add(listItem)
            End If
            For Each pars In mData.Tables("parcel").Rows
                If pars.Item("bool") = False Then
                    listItem = New ListViewItem
                    listItem.Text = "Ділянка № " & pars.Item("sc")
                    listItem.BackColor = Color.AliceBlue
                    listItem.ForeColor = Color.Red
                    rlError.ListView1.Items.Add(listItem)
                    ' terr rows are matched by parcel_id equal to this parcel's id; a parcel with
                    ' no terr rows shows only its header.
                    sdata = mData.Tables("terr").Select("parcel_id=" & pars.Item("id"))
                    For Each ua In sdata
                        listItem = New ListViewItem
                        listItem.Text = ua.Item("comment")
                        rlError.ListView1.Items.Add(listItem)
                    Next
                End If
            Next
            ' Any error leaves the form unshown, and the Catch below tells of it.
            rlError.Show()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Обмінний файл")
        End Try
    End Sub

    ''' <summary>
    ''' Shows only a fixed "Not Present" message.
    ''' </summary>
    Private Sub mnuZmist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuZmist.Click
        MsgBox("Not Present", MsgBoxStyle.OkOnly, "Обмінний файл")
    End Sub

    ''' <summary>
    ''' Runs on every text change, so typing "123" asks once "12" is in and again at "123". A Yes
    ''' writes Val(sZone) to zn in every parcel row; text of one character only updates sZone.
    ''' </summary>
    Private Sub tZone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tZone.TextChanged
        Dim row As DataRow()
        Dim rr As DataRow
        sZone = tZone.Text
        If sZone.Length > 1 Then
            If MsgBox("Присвоїти дану зону всім ділянкам ?...", MsgBoxStyle.YesNo, "Обмінний файл") = MsgBoxResult.Yes Then
                If mData.Tables("parcel").Rows.Count > 0 Then
                    row = mData.Tables("parcel").Select
                    For Each rr In row
                        rr.Item("zn") = Val(sZone)
                    Next
                    MsgBox("Значення зони успішно присвоєне всім ділянкам !", MsgBoxStyle.OkOnly, "Обмінний файл")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Allows digits and backspace only, so unlike tKoordValue no comma or period gets in, and
    ''' Val(sZone) reads a whole number.
    ''' </summary>
    Private Sub tZone_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tZone.KeyPress

        Select Case Asc(e.KeyChar)
            Case 48 To 57
                e.Handled = False
            Case Is = 8
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint
    End Sub

    ''' <summary>
    ''' Sums the area of the part rows of parcel pId whose cn reads as uType. Example: rows with cn
    ''' "1" and area 0.5, cn "1" and 0.25, and cn "2" and 1 give 0.75 for uType 1; a parcel with no
    ''' such rows gives 0.
    ''' </summary>
    Private Function SummAreaUgd(ByVal pId As Integer, ByVal uType As Short) As Double
        Dim fSumm As Double = 0
        Dim row As DataRow
        Dim vTr() As DataRow
        Try
            vTr = mData.Tables("part").Select("parcel_id=" & pId)
            For Each row In vTr
                If Val(row.Item("cn")) = uType Then
                    fSumm = fSumm + row.Item("area")
                End If
            Next
            Return fSumm
        Catch
            ' Any error is shown, and 0 is returned.
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Обмінний файл")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Shows frmOrgan modally; no result is read back here.
    ''' </summary>
    Private Sub mnuServise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServise.Click
        Dim Organ As New frmOrgan
        Organ.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Shows frmUmPozn modally; no result is read back here.
    ''' </summary>
    Private Sub mnuUmPozn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUmPozn.Click
        Dim Organ As New frmUmPozn
        Organ.ShowDialog(Me)
    End Sub

    Private Sub pict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pict.Click
    End Sub

    ''' <summary>
    ''' Every selected item is edited with the id of its own row, read from its Tag as
    ''' lstInfo_DoubleClick reads it for one row.
    ''' </summary>
    Private Sub cMnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuEdit.Click
        Dim vid As String
        ' Any exception stops the loop with no message; items handled before it stay edited.
        Try
            If lstInfo.SelectedItems.Count > 0 Then
                For Each it As ListViewItem In lstInfo.SelectedItems
                    vid = CType(it.Tag, String)
                    ' Key and id come from each item's Tag, as in the double-click handler, but a
                    ' pv key is not toggled here; it goes to EditInfo like any other key.
                    EditInfo(mData, vid.Substring(vid.Length - 2, 2), Val(vid), it.SubItems(1).Text, _
                    Me, lstInfo, parcelId, it.SubItems(2).Text, lstDil)
                    ' After the loop, mainVal holds NewValue as it stood after the last item's
                    ' edit.
                    mainVal = NewValue
                Next
            End If
        Catch
        End Try
    End Sub

End Class
