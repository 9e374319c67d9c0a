' Partial form code that lists parcels, shows their boundary points and imports parcel data from
' IN4 and ART files. Selecting one parcel in lstDil sets parcelId and fills lstKoord from the
' mData tables "point" and "pkt". Double-clicking a parcel flips its "actual" flag, and both
' actions refresh lstInfo through FillLstInfo and the totals through ReCount. Each import runs the
' same chain: OpenFileDialog1, then frmOpen if data already exists (its answer is read from
' fOpenBool: 0 stops, 2 clears the tables), then frmPage (iCodePage 3 cancels). IN4 files go into
' DataReg through GetFileAttr, and ART files go into mData through GetFileAttrArt and GetPoints.
' Cadastral numbers held in DataReg are then written onto selected mData parcels through frmKK.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub lstDil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDil.SelectedIndexChanged
        Dim bl As Boolean
        Dim lItem As New ListViewItem
        Try

            ' OrendaId is cleared before anything else, so if the selection is empty or multiple
            ' it stays 0 rather than keeping the previous parcel's owner id.
            OrendaId = 0
            bl = False
            ' Both bounds together mean exactly one selected item; with none or several, the
            ' coordinate list keeps its old contents and only ReCount runs.
            If lstDil.SelectedItems.Count > 0 And lstDil.SelectedItems.Count < 2 Then
                lstKoord.Items.Clear()
                Dim drrowPoints() As DataRow, drr As DataRow
                Dim drrowKoord() As DataRow, drr2 As DataRow

                ' The Tag of a parcel item holds its parcel id. obj_type=1 limits the rows to
                ' boundary points of a parcel, while mnuDelPart uses obj_type=2 for points of a
                ' land part.
                Dim mystr As String = "obj_id=" & lstDil.SelectedItems(0).Tag & " And obj_type=1"
                drrowPoints = mData.Tables("point").Select(mystr)
                parcelId = Val(lstDil.SelectedItems(0).Tag)

                'find ownship id
                GetOrendaId(parcelId)

                FillLstInfo(Val(lstDil.SelectedItems(0).Tag))
                DrawGraph(Val(lstDil.SelectedItems(0).Tag))
                ' Each "point" row becomes one row of lstKoord, with its sequence number point_pp
                ' as text. The "pkt" row with id = point_id supplies the Tag and the X and Y
                ' sub-items. If no pkt row matches, the item is added with only the number.
                For Each drr In drrowPoints
                    lItem = New ListViewItem
                    lItem.Text = drr("point_pp")
                    mystr = "id=" & drr("point_id")
                    drrowKoord = mData.Tables("pkt").Select(mystr)
                    For Each drr2 In drrowKoord
                        lItem.Tag = drr2("id")
                        lItem.SubItems.Add(drr2("x"))
                        lItem.SubItems.Add(drr2("y"))
                    Next
                    ' bl flips once per point, so the first row is yellow, the second AliceBlue,
                    ' and so on.
                    bl = Not bl
                    If bl = True Then
                        lItem.BackColor = Color.LightYellow
                    Else
                        lItem.BackColor = Color.AliceBlue
                    End If
                    lstKoord.Items.Add(lItem)
                Next
            End If
            Me.ReCount()

        Catch ex As Exception
            ' After the error message the owner lookup is run again with whatever parcelId was set
            ' before the failure.
            MsgBox(ex.Message, vbCritical, "Додаткова інформація")
            GetOrendaId(parcelId)
        End Try


    End Sub

    Private Sub lstDil_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDil.DoubleClick
        If lstDil.SelectedItems.Count > 0 Then
            Dim dataStr As String = "id=" & lstDil.SelectedItems(0).Tag
            Dim drr() As DataRow, dr As DataRow
            ' The row's "actual" value is inverted, and then "fl" is set to match it (1 when
            ' actual, 0 when not). The Exit For in both loops means only the first matching row is
            ' changed, even if several share the id.
            drr = mData.Tables("parcel").Select(dataStr)
            For Each dr In drr
                dr("actual") = Not dr("actual")
                Exit For
            Next
            For Each dr In drr
                If dr("actual") = True Then
                    dr("fl") = 1
                    ' LightYellow marks a parcel chosen for work and LightSteelBlue one that is
                    ' not, so the list colour always follows the flag just written.
                    lstDil.SelectedItems(0).BackColor = Color.LightYellow
                Else
                    dr("fl") = 0
                    lstDil.SelectedItems(0).BackColor = Color.LightSteelBlue

                End If
                Exit For
            Next

            FillLstInfo(Val(lstDil.SelectedItems(0).Tag))

            ReCount()

        End If
    End Sub


    Private Sub vD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vD.CheckedChanged
        ' Both radio handlers take iView from vD.Checked and then rebuild the parcel list.
        iView = vD.Checked
        FillLstDil()
    End Sub

    Private Sub vV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vV.CheckedChanged
        iView = vD.Checked
        FillLstDil()
    End Sub


    Private Sub lstDil_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstDil.ColumnClick
        ' Every column click reverses the order: the first click sorts ascending, the next
        ' descending.
        bSort = Not bSort
        If bSort = True Then
            lstDil.Sorting = SortOrder.Ascending
        Else
            lstDil.Sorting = SortOrder.Descending
        End If
        lstDil.Sort()
    End Sub

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr.Tick
        ' Scrolls lInf left by one pixel per tick. Once its right edge reaches grSel's left edge,
        ' it jumps back to x = grSel.Width and starts across again.
        If lInf.Left + lInf.Width <= grSel.Left Then
            lInf.Left = grSel.Width
        Else
            lInf.Left = lInf.Left - 1
        End If
    End Sub


    Private Sub mnuUgd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUgd.Click
        If MsgBox("Угіддя будуть створені, якщо у ділянки призначеної для роботи" & Chr(13) & _
                    "вони відсутні зовсім. Ви дійсно бажаєте продовжити ?", _
                    vbYesNo, "Додаткова інформація") = vbYes Then
            MakeUgd()
        End If


    End Sub

    Private Sub lstKoord_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstKoord.SelectedIndexChanged

    End Sub


    Private Sub mnuAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFile.Click
        Dim fOpen As New frmOpen
        Dim fPage As New frmPage

        ' Both filter entries match *.in4. Only the chosen FilterIndex (1 or 2) tells GetFileAttr
        ' which of the two formats to read.
        OpenFileDialog1.Filter = "Файли IN4 |*.in4|Файли IN4 (ДЗК) |*.in4"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The keep-or-replace question is asked only when DataReg already holds parcels. With
            ' an empty DataReg the import goes straight to the code-page dialog.
            If DataReg.Tables("parcel").Rows.Count > 0 Then

                fOpen.ShowDialog(Me)
                If fOpenBool = 0 Then
                    Return
                End If
                If fOpenBool = 2 Then
                    ' The four DataReg tables are cleared together, so no owners or points are
                    ' left pointing at removed parcels.
                    DataReg.Tables("parcel").Clear()
                    DataReg.Tables("pkt").Clear()
                    DataReg.Tables("point").Clear()
                    DataReg.Tables("ownship").Clear()
                End If

            End If

            fPage.ShowDialog(Me)
            If iCodePage = 3 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            ' Every file from a multi-selection is read into the same DataReg, adding to whatever
            ' was kept above.
            For Each FileName As String In OpenFileDialog1.FileNames
                GetFileAttr(DataReg, FileName, Me, OpenFileDialog1.FilterIndex)
            Next
            Me.Cursor = Cursors.Default
            MsgBox("Файл з кадастровими номерами було прийнято в роботу !", vbInformation, "Додаткова інформація")
        End If

    End Sub

    Private Sub bKK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Try
            If DataReg.Tables("parcel").Rows.Count > 0 Then
                If lstDil.SelectedItems.Count > 0 Then
                    Dim dRowPt As DataRow
                    Dim frm As New frmKK
                    Dim dRowParcel() As DataRow, drr As DataRow, drrUch() As DataRow
                    Dim lst As ListViewItem
                    ' First, the owners of all DataReg parcels with used=0 are offered in
                    ' frmKK.lst. Each item's Tag is the owner id plus "_o". Area is divided by
                    ' 10000 for hectares, so 25000 becomes "2.5000 га.".
                    dRowParcel = DataReg.Tables("parcel").Select("used=0")
                    For Each drr In dRowParcel
                        drrUch = DataReg.Tables("ownship").Select("parcel_id=" & drr("id"))
                        For Each dRowPt In drrUch
                            lst = New ListViewItem
                            lst.Text = dRowPt("nm")
                            lst.Tag = dRowPt("id") & "_o"
                            lst.SubItems.Add(drr("ad"))
                            lst.SubItems.Add(Format(drr("area") / 10000, "0.0000") & " га.")
                            lst.SubItems.Add(drr("kk"))
                            frm.lst.Items.Add(lst)
                        Next
                    Next

                    ' Then, for each selected mData parcel, frmKK is shown once with that parcel's
                    ' description. dataStr is rebuilt for every owner, so tFor shows the last
                    ' owner's block.
                    For Each lst In lstDil.SelectedItems
                        dRowParcel = mData.Tables("parcel").Select("id=" & Val(lst.Tag))
                        For Each drr In dRowParcel
                            Dim dataStr As String = ""

                            drrUch = mData.Tables("ownship").Select("parcel_id=" & Val(lst.Tag))
                            For Each dRowPt In drrUch
                                dataStr = "Власник: " & dRowPt("nm") & Chr(10) & Chr(13)
                                dataStr = dataStr & "Адреса ділянки: " & drr("ad") & Chr(10) & Chr(13)
                                dataStr = dataStr & "Площа ділянки: " & Format(drr("area") / 10000, "0.0000") & " га." & Chr(10) & Chr(13)
                                dataStr = dataStr & "Кадастровий номер: " & drr("kk") & Chr(10) & Chr(13)
                                frm.tFor.Text = dataStr
                            Next
                            frm.Height = Size_H
                            frm.Width = Size_W
                            ' NewValue is emptied before each dialog. Closing frmKK without
                            ' supplying a number therefore leaves kk untouched, and only values
                            ' longer than 10 characters after trimming are stored.
                            NewValue = ""
                            frm.ShowDialog(Me)
                            If NewValue.Trim.Length > 10 Then
                                drr("kk") = NewValue
                            End If
                        Next
                    Next

                Else
                    MsgBox("Нічого не вибрано", vbExclamation, "Додаткова інформація")
                End If
            Else
                MsgBox("Для початку скористайтесь пунктом меню: Файл->Завантажити файл з кад.номерами", vbInformation, "Додаткова інформація")
            End If
        Catch
            MsgBox(Err.Description, vbCritical, "Додаткова інформація")
        End Try

    End Sub

    Private Sub tmrMnu_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMnu.Tick
        ' While the pointer is over either button, each tick flips blic to make the two captions
        ' blink. bSetKK blinks green when DataReg has parcels to assign and red when it has none.
        blic = Not blic
        If blic = True Then
            bGetKK.ForeColor = Color.Blue
            If DataReg.Tables("parcel").Rows.Count > 0 Then
                bSetKK.ForeColor = Color.Green
            Else
                bSetKK.ForeColor = Color.Red
            End If
        Else
            bGetKK.ForeColor = Color.Black
            bSetKK.ForeColor = Color.Black
        End If
    End Sub

    Private Sub bGetKK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetKK.Click
        Me.mnuAddFile_Click(sender, e)
    End Sub

    Private Sub bSetKK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetKK.Click
        Me.MenuItem11_Click(sender, e)
    End Sub

    Private Sub bGetKK_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetKK.MouseHover
        tmrMnu.Enabled = True
    End Sub

    Private Sub bGetKK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetKK.MouseLeave
        ' Stopping the timer alone could leave a coloured caption, so both captions are reset to
        ' black on leave.
        tmrMnu.Enabled = False
        bGetKK.ForeColor = Color.Black
        bSetKK.ForeColor = Color.Black
    End Sub

    Private Sub bSetKK_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetKK.MouseHover
        tmrMnu.Enabled = True
    End Sub

    Private Sub bSetKK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetKK.MouseLeave
        tmrMnu.Enabled = False
        bGetKK.ForeColor = Color.Black
        bSetKK.ForeColor = Color.Black
    End Sub

    Private Sub lstInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstInfo.MouseDown


    End Sub

    Private Sub mnuDelPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelPart.Click
        Try
            If MsgBox("Ви дійсно бажаєте видалити угіддя ?", vbYesNo, "Обмінний файл") = vbYes Then
                Dim drr() As DataRow, dr As DataRow, drrPt() As DataRow, drrPoint As DataRow
                ' Deletes the land part whose id is mainId, together with every obj_type=2 point
                ' whose obj_id is that id. The parcel's info list is then redrawn, and any error
                ' is ignored without a message.
                drr = mData.Tables("part").Select("id=" & mainId)
                For Each dr In drr
                    dr.Delete()
                Next

                drrPt = mData.Tables("point").Select("obj_type=2")
                For Each drrPoint In drrPt
                    If drrPoint("obj_id") = mainId Then
                        drrPoint.Delete()
                    End If
                Next
                FillLstInfo(parcelId)
            End If
        Catch
        End Try

    End Sub

    Private Sub mnuArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArt.Click
        Dim fOpen As New frmOpen
        Dim fPage As New frmPage
        ' The ART import mirrors the IN4 one but works on mData, and its clear option also empties
        ' the "part" table.
        OpenFileDialog1.Filter = "Файли ART |*.art"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If mData.Tables("parcel").Rows.Count > 0 Then

                fOpen.ShowDialog(Me)

                If fOpenBool = 0 Then
                    Return
                End If
                If fOpenBool = 2 Then
                    mData.Tables("parcel").Clear()
                    mData.Tables("pkt").Clear()
                    mData.Tables("point").Clear()
                    mData.Tables("ownship").Clear()
                    mData.Tables("part").Clear()
                End If

            End If

            fPage.ShowDialog(Me)
            ' On a cancel, parcels cleared above are first taken off the list, counts and toolbar.
            If iCodePage = 3 Then
                If fOpenBool = 2 Then FillLstDil() : ReCount() : tbServ.Enabled = False
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Before reading, the detail lists are emptied and the view is switched to the
            ' district mode: toolbar button 3 pushed, cMnuR checked, status panel set to "РАЙОН"
            ' and CurrentButton set to 1.
            lstInfo.Items.Clear()
            lstKoord.Items.Clear()
            tbInfo.Buttons(3).Pushed = True
            tbInfo.Buttons(4).Pushed = False
            cMnuR.Checked = True
            cMnuDzk.Checked = False
            stBar.Panels(1).Text = "РАЙОН"
            CurrentButton = 1
            For Each FileName As String In OpenFileDialog1.FileNames
                ' Each ART file adds one parcel; tZone and the КОАТУ label are filled afterwards
                ' from sZone and koatu.
                GetFileAttrArt(FileName, Me)
            Next
            tZone.Text = sZone
            FillLstDil()
            lKoatu.Text = "КОАТУ: " & koatu
            ReCount()
            Me.Cursor = Cursors.Default
        End If

        ' Runs even when the file dialog was cancelled, so tbServ is enabled only while mData
        ' holds at least one parcel.
        If mData.Tables("parcel").Rows.Count > 0 Then
            tbServ.Enabled = True
        Else
            tbServ.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Collapses runs of spaces so Split gives one field per value, then pads the array to seven
    ''' slots so indexes 1 to 3 always exist on short lines. When fields 1 and 2 are positive and
    ''' field 3 is zero, X and Y are fields 1 and 2; when all three are positive, X and Y are fields
    ''' 2 and 3. Otherwise both codes stay 0 and field 0 is returned. The name is always field 0.
    ''' Example: "12 5432100.50 1234567.25" gives name "12", X = 5432100.50 and Y = 1234567.25.
    ''' </summary>
    Private Function GetPoints(ByVal MyStr As String, ByVal [Operator] As PointsSpliter) As String
        Do Until InStr(MyStr, "  ") = 0
            MyStr = MyStr.Replace("  ", " ")
        Loop
        Dim ResultString As String
        Dim MassS() As String = MyStr.Split(" ")
        ReDim Preserve MassS(6)
        For Each str As String In MassS
            If str = Nothing Then
                str = "0"
            End If
        Next
        Dim CodeX As Byte
        Dim CodeY As Byte
        If Val(MassS(1)) > 0 And Val(MassS(2)) > 0 And Val(MassS(3)) = 0 Then
            CodeX = 1
            CodeY = 2
        ElseIf Val(MassS(1)) > 0 And Val(MassS(2)) > 0 And Val(MassS(3)) > 0 Then
            CodeX = 2
            CodeY = 3
        End If
        ' If Operator matches none of the three cases, ResultString stays Nothing and Nothing is
        ' returned.
        Select Case [Operator]
            Case PointsSpliter.PointName
                ResultString = MassS(0)
            Case PointsSpliter.PointX
                ResultString = MassS(CodeX)
            Case PointsSpliter.PointY
                ResultString = MassS(CodeY)
        End Select

        Return ResultString
    End Function
    Private Sub GetFileAttrArt(ByVal sFilePath As String, ByVal frmM As frmMain)
        ' With On Error Resume Next, a statement that fails is skipped and reading goes on with
        ' the next one.
        On Error Resume Next
        Dim myStream As System.IO.StreamReader
        Dim ff As System.IO.FileStream = System.IO.File.OpenRead(sFilePath)
        ' Code page 866 is used when iCodePage is 1; any other value reads the file as
        ' Windows-1251.
        If iCodePage = 1 Then
            myStream = New System.IO.StreamReader(ff, System.Text.Encoding.GetEncoding(866))
        Else
            myStream = New System.IO.StreamReader(ff, System.Text.Encoding.GetEncoding(1251))
        End If

        Dim st As String = myStream.ReadToEnd()
        Dim ii As Integer
        ' Lines end in LF or CR LF; the CRs are dropped, so the "///" marker and the owner name
        ' match in both. The loops stop at Length - 2 to skip the piece after the final newline.
        Dim lines() As String = st.Replace(Chr(13), "").Split(Chr(10))

        myStream.Close()
        ff.Close()

        Dim lastyear As String


        Dim parcelId As Integer
        Dim sendId As Integer
        Dim nn As Byte
        Dim dTempRow As DataRow
        Dim dTempRow2 As DataRow
        Dim pointsArr() As ArtPoints

        frmM.prBar.StartColor = Color.LightYellow
        frmM.prBar.EndColor = Color.LightBlue
        ' The bar maximum is the line count, and only the second loop moves it, one step per
        ' boundary point.
        frmM.prBar.Maximum = lines.Length - 1
        frmM.prBar.Minimum = 0
        frmM.prBar.Visible = True

        ' Every line after the owner and count lines, up to the first "///" or "\\\" marker,
        ' becomes a point, unless a point with the same X and Y already exists.
        For ii = 2 To lines.Length - 2

            ' This pass only makes sure that each coordinate pair exists as a point, before any
            ' parcel row is made.
            If lines(ii) <> "///" And lines(ii) <> "\\\" Then
                If ChekForPoints(mData, Val(GetPoints(lines(ii), PointsSpliter.PointX)), Val(GetPoints(lines(ii), PointsSpliter.PointY))) = False Then
                    Call AddPikets(mData, GetPoints(lines(ii), PointsSpliter.PointName), Val(GetPoints(lines(ii), PointsSpliter.PointX)), Val(GetPoints(lines(ii), PointsSpliter.PointY)))
                End If

                lastyear = GetPoints(lines(ii), PointsSpliter.PointX)
            Else
                Exit For
            End If

        Next

        For ii = 0 To lines.Length - 2
            If ii = 0 Then
                ' iArt counts ART parcels across imports and becomes the parcel's "sc" value, so
                ' the third ART file read gets "3".
                iArt += 1
                Dim lastfio As String = lines(ii)
                dTempRow = mData.Tables("parcel").NewRow

                dTempRow("sc") = iArt.ToString
                dTempRow("actual") = False
                dTempRow("fl") = "0"
                dTempRow("zn") = 0

                mData.Tables("parcel").Rows.Add(dTempRow)

                ' The id is read back after Rows.Add, so the owner row and the boundary points can
                ' refer to the new parcel.
                parcelId = dTempRow("id")
                nn = 1

                dTempRow2 = mData.Tables("ownship").NewRow
                dTempRow2("nm") = lastfio
                dTempRow2("parcel_id") = parcelId
                mData.Tables("ownship").Rows.Add(dTempRow2)

                sendId = dTempRow2("id")
            End If

            ReDim pointsArr(0)

            If ii > 1 Then


                If lines(ii) <> "///" And lines(ii) <> "\\\" Then
                    ' The point check is repeated here before the parcel's boundary point is
                    ' created.
                    If ChekForPoints(mData, Val(GetPoints(lines(ii), PointsSpliter.PointX)), Val(GetPoints(lines(ii), PointsSpliter.PointY))) = False Then
                        Call AddPikets(mData, GetPoints(lines(ii), PointsSpliter.PointName), Val(GetPoints(lines(ii), PointsSpliter.PointX)), Val(GetPoints(lines(ii), PointsSpliter.PointY)))
                    End If

                    lastyear = GetPoints(lines(ii), PointsSpliter.PointX)
                    ' The point becomes the parcel's next boundary point, in file order.
                    dTempRow2 = mData.Tables("point").NewRow
                    dTempRow2("point_id") = ChekForPoints(mData, Val(GetPoints(lines(ii), PointsSpliter.PointX)), Val(GetPoints(lines(ii), PointsSpliter.PointY)))
                    dTempRow2("point_pp") = nn
                    dTempRow2("obj_type") = 1
                    dTempRow2("obj_id") = parcelId
                    mData.Tables("point").Rows.Add(dTempRow2)
                    nn += 1
                    frmM.prBar.myValue = ii
                Else

                    Exit For
                End If

            End If
        Next
        ' The area is worked out only after all boundary points of the parcel are in mData, since
        ' GetArea is given the parcel id and object type 1.
        dTempRow("area") = GetArea(mData, parcelId, 1)
        frmM.prBar.Visible = False
    End Sub

    Private Sub stBar_PanelClick(ByVal sender As Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles stBar.PanelClick

    End Sub

    Private Sub mnuChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChange.Click

        Dim actual As Boolean = True
        Try


            ' go and mChange are reset before frmChange opens, so only a confirmation made in this
            ' showing causes a change or a reopen.
            Changes.go = False


            Dim xx As New frmChange
            mChange = False

            xx.ShowDialog(Me)

            If Changes.go = True Then
                Dim d() As DataRow
                ' oType False edits the "part" table and True edits "parcel". Key names the
                ' column, and every row whose value equals t1 gets t2.
                Select Case Changes.oType
                    Case False
                        ' Single quotes in t1 are doubled for the DataTable.Select literal, so a
                        ' value a'b becomes the filter ='a''b'.
                        d = mData.Tables("part").Select(Changes.Key.ToLower & "='" & Replace(Changes.t1, "'", "''") & "'")
                    Case actual
                        d = mData.Tables("parcel").Select(Changes.Key.ToLower & "='" & Replace(Changes.t1, "'", "''") & "'")
                End Select
                For Each dr As DataRow In d
                    dr(Changes.Key.ToLower) = Changes.t2
                Next
            End If

            ' When the dialog sets mChange, the handler calls itself again, so several
            ' replacements can be made in a row.
            If mChange = True Then
                mnuChange_Click(sender, e)
            End If

        Catch ew As Exception
            MsgBox(ew.Message, vbCritical, "Додаткова інформація")
        End Try


    End Sub

    Private Sub grSel_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grSel.Enter

    End Sub
End Class
