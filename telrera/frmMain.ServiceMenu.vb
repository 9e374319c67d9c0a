' Handles the main form's menu, toolbar and filter commands, all working on the shared DataSet
' mData and its tables parcel, ownship, part and pkt. Two exclusive modes, switched by cMnuR and
' cMnuDzk, keep toolbar buttons 3 and 4, the status panel and CurrentButton in step, and mnuServ
' later reads CurrentButton to decide how it rewrites the pp field. parcelId holds the parcel
' currently in use: the resize and splitter handlers redraw it, and the mode switches reload its
' info list. Bulk edits such as numbering, key splitting, coordinate changes and filtering change
' rows in place, then refresh the lists or areas and report the outcome or any error in a message
' box.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After a yes/no confirmation, passes each selected lstInfo row's key (taken from its Tag) and
    ''' its second-column value to FillAllForAll; nothing happens when no row is selected.
    ''' </summary>
    Private Sub cMnuAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuAll.Click
        ' не боятись, а просто обробляти і все ))
        ' заповнюємо все значеннями з одного
        Try
            If lstInfo.SelectedItems.Count > 0 Then
                If MsgBox("Присвоїти дане значення всім ?", MsgBoxStyle.YesNo, "Увага") = MsgBoxResult.Yes Then
                    Dim itm As ListViewItem
                    Dim str As String

                    For Each itm In lstInfo.SelectedItems
                        str = itm.Tag
                        ' The last two characters of the Tag are used as the key, so every Tag
                        ' here needs at least two characters. A shorter one throws, and the Catch
                        ' ends the loop and reports it.
                        FillAllForAll(str.Substring(str.Length - 2, 2), itm.SubItems(1).Text)
                    Next
                End If
            End If
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Додаткова інформація")
        End Try
    End Sub
    ''' <summary>
    ''' Toggles mode 1. The other menu item, buttons 3 and 4, the status text and CurrentButton are
    ''' always set to the opposite state, so after a click exactly one of the two modes shows as
    ''' active.
    ''' </summary>
    Private Sub cMnuR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuR.Click
        ' Because of On Error Resume Next, a missing button or panel index only skips that one
        ' step, and the list is still refilled.
        On Error Resume Next
        cMnuR.Checked = Not cMnuR.Checked
        If cMnuR.Checked Then
            tbInfo.Buttons.Item(4).Pushed = False
            tbInfo.Buttons.Item(3).Pushed = True
            cMnuDzk.Checked = False
            stBar.Panels.Item(1).Text = "РАЙОН"
            CurrentButton = 1
        Else
            tbInfo.Buttons.Item(4).Pushed = True
            tbInfo.Buttons.Item(3).Pushed = False
            cMnuDzk.Checked = True
            stBar.Panels.Item(1).Text = "ДЗК"
            CurrentButton = 2
        End If
        ' Refill runs after CurrentButton has changed, so it sees the new mode.
        FillLstInfo(parcelId)
    End Sub

    ''' <summary>
    ''' Mirrors cMnuR_Click: checking this item selects mode 2, and unchecking it falls back to mode
    ''' 1.
    ''' </summary>
    Private Sub cMnuDzk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuDzk.Click
        On Error Resume Next
        cMnuDzk.Checked = Not cMnuDzk.Checked
        If cMnuDzk.Checked Then
            tbInfo.Buttons.Item(4).Pushed = True
            tbInfo.Buttons.Item(3).Pushed = False
            cMnuR.Checked = False
            stBar.Panels.Item(1).Text = "ДЗК"
            CurrentButton = 2
        Else
            tbInfo.Buttons.Item(4).Pushed = False
            tbInfo.Buttons.Item(3).Pushed = True
            cMnuR.Checked = True
            stBar.Panels.Item(1).Text = "РАЙОН"
            CurrentButton = 1
        End If
        FillLstInfo(parcelId)
    End Sub

    ''' <summary>
    ''' Calls CreateKart once for each parcel selected in lstDil and shows the wait cursor during
    ''' the loop; with no parcel rows it does nothing.
    ''' </summary>
    Private Sub mnuKartka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKartka.Click
        If mData.Tables("parcel").Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Dim item As ListViewItem
            For Each item In lstDil.SelectedItems
                ' Val reads the leading number in the Tag, so a non-numeric Tag passes 0.
                CreateKart(Val(item.Tag))
            Next
            Me.Cursor = Cursors.Default
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The graph depends on the form's size, so it is redrawn here; drawing is skipped until
    ''' parcelId is above zero.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If parcelId > 0 Then DrawGraph(parcelId)
    End Sub

    ''' <summary>
    ''' A moved splitter changes the drawing area, so the same redraw rule applies.
    ''' </summary>
    Private Sub Splitter1_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter1.SplitterMoved
        If parcelId > 0 Then DrawGraph(parcelId)
    End Sub
    ''' <summary>
    ''' Same redraw as for the first splitter.
    ''' </summary>
    Private Sub Splitter2_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter2.SplitterMoved
        If parcelId > 0 Then DrawGraph(parcelId)
    End Sub

    Private Sub mnuSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelect.Click

    End Sub

    ''' <summary>
    ''' Shows frmServ modally, then runs the operation whose code the dialog left in servKey.
    ''' Clearing servKey first means that closing the dialog without a choice changes nothing. At
    ''' least one ownship row is required, even for SC, which works on parcel.
    ''' </summary>
    Private Sub mnuServ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServ.Click
        Dim ssv As New frmServ

        Dim rr(), mrs As DataRow
        Dim i As Int32

        If mData.Tables("ownship").Rows.Count > 0 Then
            servKey = ""
            ssv.ShowDialog(Me)

            If servKey.Length > 0 Then
                Try
                    rr = mData.Tables("ownship").Select()
                    Dim str As String
                    Dim sar(), tmp() As String

                    Select Case servKey
                        ' Each kf value that is not exactly 10 characters is replaced by a running
                        ' number padded to 10 digits. The counter advances only on replaced rows,
                        ' so the first bad row gets 0000000001 and the second gets 0000000002,
                        ' however many good rows lie between them.
                        Case "KF"
                            i = 0
                            For Each mrs In rr
                                str = mrs("kf")
                                If str.Length <> 10 Then
                                    i = i + 1
                                    mrs("kf") = Format(i, "0000000000")
                                End If
                            Next
                        ' Renumbers every parcel in Select order to seven digits, overwriting
                        ' existing values: the third row gets 0000003.
                        Case "SC"
                            rr = mData.Tables("parcel").Select()
                            i = 0
                            For Each mrs In rr
                                str = mrs("sc")
                                i = i + 1
                                mrs("sc") = i.ToString("0000000")
                            Next
                        ' The rewrite depends on the mode: mode 1 builds a five-field comma
                        ' record, and any other mode builds a three-field one.
                        Case "PP"
                            If CurrentButton = 1 Then
                                For Each mrs In rr
                                    str = mrs("pp")
                                    ' Values shorter than three characters are replaced by a fixed
                                    ' placeholder record.
                                    If str.Length < 3 Then
                                        mrs("pp") = "У,Не відомо,000000,Не відомо,01/01/1901"
                                    Else
                                        ' Only a value of exactly two space-separated words is
                                        ' rebuilt; for example "A B" becomes "У,A,B,Не
                                        ' відомо,01/01/1901". Any other value stays as it is.
                                        sar = str.Split(" ")
                                        If sar.Length = 2 Then
                                            mrs("pp") = "У," & sar(0) & "," & sar(1) & ",Не відомо,01/01/1901"
                                        End If
                                    End If
                                Next
                            Else
                                For Each mrs In rr
                                    str = mrs("pp")
                                    If str.Length < 3 Then
                                        mrs("pp") = "804,ПВ,Не відомо"
                                    Else
                                        ' Values that already split into three comma parts are
                                        ' kept. A two-word value gets the prefix added to the
                                        ' whole string, so "A B" becomes "804,ПВ,A B".
                                        tmp = str.Split(",")
                                        If tmp.Length <> 3 Then
                                            sar = str.Split(" ")
                                            If sar.Length = 2 Then
                                                mrs("pp") = "804," & "ПВ," & str
                                            End If
                                        End If
                                    End If
                                Next
                            End If

                    End Select
                    ' The message appears for any servKey, including one that matches no Case.
                    MsgBox("Операцію здійснено !", , "Додаткова інформація")
                Catch
                    MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Додаткова інформація")
                End Try
            End If
        Else
            MsgBox("Операція неможлива...", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Додаткова інформація")
        End If
    End Sub

    ''' <summary>
    ''' Writes x and y of every pkt row into columns 1 and 2 of a new worksheet, one point per row
    ''' starting at row 1, then makes Excel visible and leaves it open. With no points, or after an
    ''' error, Excel is quit instead.
    ''' </summary>
    Private Sub mnuExel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExel.Click
        Dim ixl As New Excel.Application
        Dim holeSht As New Excel.Worksheet
        Dim mrs, rr() As DataRow
        Dim ix As Integer

        If ixl Is Nothing Then
            MsgBox("Не можу запустити Excel", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, _
             "Додаткова інформація")
        Else
            Try
                If mData.Tables("pkt").Rows.Count > 0 Then
                    ix = 0
                    rr = mData.Tables("pkt").Select
                    With ixl
                        ' Workbooks.Add creates a workbook, and Worksheets.Add inserts one more
                        ' sheet in it, which receives the data.
                        holeSht = ixl.Workbooks.Add.Worksheets.Add()
                        With holeSht
                            For Each mrs In rr
                                ix = ix + 1
                                .Cells(ix, 1) = mrs.Item("x")
                                .Cells(ix, 2) = mrs.Item("y")
                            Next
                        End With
                        .Visible = True
                    End With
                Else
                    ixl.Quit()
                    MsgBox("Немає даних для здійснення операції...", _
                         MsgBoxStyle.Information + MsgBoxStyle.OKOnly, _
                         "Додаткова інформація")
                    Exit Sub
                End If
            Catch ex As Exception
                ixl.Quit()
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Додаткова інформація")
            End Try


        End If

    End Sub

    Private Sub lstKoord_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstKoord.DoubleClick
        Dim strSel As String = ""
        Dim dRows() As DataRow
        Dim mrs As DataRow
        ' Поправка до координат
        If lstKoord.SelectedItems.Count > 0 Then
            ' The Tag holds the point id and builds a filter such as "id=15"; only the first
            ' selected item is used.
            strSel = "id=" & lstKoord.SelectedItems(0).Tag

            dRows = mData.Tables("pkt").Select(strSel)
            For Each mrs In dRows
                ' EditKoordinates leaves the edited values in DZK.currentX and DZK.currentY, which
                ' are compared below.
                DZK.EditKoordinates(mrs.Item("x"), mrs.Item("y"), Me)
                ' Compares numerically through Val, so values that are equal after conversion
                ' count as unchanged, and no prompt appears.
                If Val(mrs("x")) <> DZK.currentX Or Val(mrs("y")) <> DZK.currentY Then
                    If MsgBox("Внести зміни ?...", MsgBoxStyle.YesNo, _
                              "Обмінний файл") = MsgBoxResult.Yes Then
                        ' The row and the list's second and third columns are updated together, so
                        ' the list keeps matching the data.
                        mrs("x") = DZK.currentX
                        mrs("y") = DZK.currentY
                        lstKoord.SelectedItems(0).SubItems(1).Text = DZK.currentX
                        lstKoord.SelectedItems(0).SubItems(2).Text = DZK.currentY
                        ' Points feed the area calculation, so every parcel and part area is
                        ' recomputed, not just the one this point belongs to.
                        ReArea()
                    End If
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Overwrites the area column of every parcel row using GetArea with mode 1, and of every part
    ''' row with mode 2.
    ''' </summary>
    Private Sub ReArea()
        Dim mrs As DataRow

        For Each mrs In mData.Tables("parcel").Rows
            mrs("area") = GetArea(mData, mrs("id"), 1)
        Next
        For Each mrs In mData.Tables("part").Rows
            mrs("area") = GetArea(mData, mrs("id"), 2)
        Next
    End Sub
    ''' <summary>
    ''' Splits each parcel's kk at ':' and acts only when there are exactly four parts. The second
    ''' part goes to zn, the third and fourth joined go to sc, and the first goes to koatu; for
    ''' example "1234:05:003:0012" gives zn 5 and sc "0030012".
    ''' </summary>
    Private Sub mnuKK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKK.Click
        Dim mrs As DataRow
        Dim rr() As DataRow
        Dim item As ListViewItem
        Dim str As String
        Dim s() As String
        Try
            If mData.Tables("parcel").Rows.Count > 0 Then
                rr = mData.Tables("parcel").Select
                For Each mrs In rr
                    str = mrs("kk")
                    s = str.Split(":")
                    If s.Length = 4 Then
                        mrs("zn") = Val(s(1).ToString)
                        mrs("sc") = s(2) + s(3)
                        ' koatu is overwritten on each matching row, so the label shows the value
                        ' from the last parcel that had a four-part kk.
                        koatu = s(0)
                        ' оновлюмо таблицю ділянок
                        For Each item In lstDil.Items
                            If item.Tag = mrs("id") Then
                                If iView Then
                                    item.Text = "Ділянка № " & mrs("sc")
                                End If
                                Exit For
                            End If
                        Next
                    End If
                Next
                lKoatu.Text = "КОАТУ: " & koatu
                MsgBox("Операцію проведено успішно !", , "Обмінний файл")
            Else
                MsgBox("Немає чого обробляти...", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Обмінний файл")
            End If
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Обмінний файл")
        End Try
    End Sub

    ''' <summary>
    ''' Maps cmbStr indexes 0, 1 and 2 to like, not like and =. rSel then chooses SelectMe or
    ''' FilterMe, and rGet tells FilterMe whether to mark or unmark.
    ''' </summary>
    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' фільтр...
        Dim bHow As String
        Select Case cmbStr.SelectedIndex
            Case 0 'like'
                bHow = "like"
            Case 1 'not like'
                bHow = "not like"
            Case 2 '='
                bHow = "="
        End Select
        If rSel.Checked Then
            SelectMe(cmbValKey.Text, bHow, tSelVal.Text, cmbValKey.SelectedIndex)
        Else
            FilterMe(cmbValKey.Text, rGet.Checked, bHow, tSelVal.Text, cmbValKey.SelectedIndex)
        End If
    End Sub

#Region "  Фільтрують :))  "
    ''' <summary>
    ''' Builds a DataTable.Select expression from key, operator and value. It searches parcel,
    ''' ownship or part depending on which block of cmbValKey indexes iSelInd falls in, sets actual
    ''' and fl on every matched parcel according to bSel, refreshes each one through ReFillLstDils,
    ''' and finishes with ReCount.
    ''' </summary>
    Private Sub FilterMe(ByVal key As String, _
                ByVal bSel As Boolean, _
                ByVal bHow As String, _
                ByVal sVal As String, _
                ByVal iSelInd As Short)
        ' зараз фільтруємо...
        Dim dRows() As DataRow
        Dim mrs, rs As DataRow
        Dim strFilter As String
        Dim iMode As Byte

        Try
            If mData.Tables("parcel").Rows.Count > 0 Then
                If sVal.Length > 0 Then
                    ' Doubling single quotes keeps a value like a'b inside the quoted literal of
                    ' the expression.
                    sVal = sVal.Replace("'", "''")
                    ' Indexes 0-16 give mode 1, 18-25 give mode 2 and 27-28 give mode 3. Index 17,
                    ' index 26 and any other value give mode 0, which matches no Case, so nothing
                    ' is marked but ReCount still runs.
                    If iSelInd >= 0 And iSelInd <= 16 Then ' тобто, всі ділянки
                        iMode = 1
                    ElseIf iSelInd >= 18 And iSelInd <= 25 Then ' власники
                        iMode = 2
                    ElseIf iSelInd >= 27 And iSelInd <= 28 Then ' частини ділянки
                        iMode = 3
                    Else
                        iMode = 0
                    End If
                    strFilter = ""
                    Select Case iMode
                        Case 1
                            ' для одного випадку - площа
                            If key = "AS" Then

                                ' The numeric keys AS, KZ and ZN take their operator from cmbOper
                                ' and their value through Val and Str. For example, ">" with "2.5"
                                ' gives "area >  2.5", because Str adds a leading space.
                                strFilter = "area " & cmbOper.Text & " " & Str(Val(sVal))
                            ElseIf key = "KZ" Then

                                strFilter = "kz " & cmbOper.Text & " " & Str(Val(sVal))
                            ElseIf key = "ZN" Then

                                strFilter = "zn " & cmbOper.Text & " " & Str(Val(sVal))
                            Else
                                If bHow = "=" Then
                                    strFilter = key.ToLower & " ='" & sVal & "'"
                                Else
                                    ' Text keys become patterns wrapped in %: key KK, operator
                                    ' like and value 12 give "kk like '%12%'". With "=", an exact
                                    ' quoted match is used instead.
                                    strFilter = key.ToLower & " " & bHow & " '%" & sVal & "%'"
                                End If
                            End If
                            dRows = mData.Tables("parcel").Select(strFilter)
                            ' заповнюємо
                            For Each mrs In dRows
                                ' bSel true marks the parcel with actual True and fl "1"; false
                                ' clears both.
                                If bSel Then
                                    mrs.Item("actual") = True
                                    mrs.Item("fl") = "1"
                                Else
                                    mrs.Item("actual") = False
                                    mrs.Item("fl") = "0"
                                End If
                                ReFillLstDils(mrs.Item("id"), mrs.Item("actual"))
                            Next

                        Case 2
                            ' для власників - шукаємо тільки в таблиці ownship
                            ' і на основі її ід вибираємо видаляєму ділянку...
                            If bHow = "=" Then
                                strFilter = key.ToLower & " ='" & sVal & "'"
                            Else
                                strFilter = key.ToLower & " " & bHow & " '%" & sVal & "%'"
                            End If
                            Dim roww() As DataRow
                            roww = mData.Tables("ownship").Select(strFilter)
                            For Each rs In roww
                                ' Each matching owner row leads to its parcel through parcel_id,
                                ' so several matching owners of one parcel just set that parcel
                                ' again.
                                dRows = mData.Tables("parcel").Select("id=" & rs.Item("parcel_id"))
                                For Each mrs In dRows
                                    If bSel Then
                                        mrs.Item("actual") = True
                                        mrs.Item("fl") = "1"
                                    Else
                                        mrs.Item("actual") = False
                                        mrs.Item("fl") = "0"
                                    End If
                                    ReFillLstDils(mrs.Item("id"), mrs.Item("actual"))
                                Next
                            Next
                        Case 3

                            ' Key AL compares the part's area numerically using cmbOper, as area
                            ' does for parcels.
                            If key = "AL" Then
                                strFilter = "area " & cmbOper.Text & " " & Str(Val(sVal))
                            Else
                                If bHow = "=" Then
                                    strFilter = key.ToLower & " ='" & sVal & "'"
                                Else
                                    strFilter = key.ToLower & " " & bHow & " '%" & sVal & "%'"
                                End If
                            End If
                            Dim roww() As DataRow
                            roww = mData.Tables("part").Select(strFilter)
                            For Each rs In roww
                                ' Matching part rows map to their parcels through parcel_id, and
                                ' the parcel is marked, not the part.
                                dRows = mData.Tables("parcel").Select("id=" & rs.Item("parcel_id"))
                                For Each mrs In dRows
                                    If bSel Then
                                        mrs.Item("actual") = True
                                        mrs.Item("fl") = "1"
                                    Else
                                        mrs.Item("actual") = False
                                        mrs.Item("fl") = "0"
                                    End If
                                    ReFillLstDils(mrs.Item("id"), mrs.Item("actual"))
                                Next
                            Next
                    End Select
                    ' Recounting runs after all modes, so totals reflect every changed actual
                    ' flag.
                    ReCount()
                Else
                    ' An empty filter value stops here without touching any row.
                    MsgBox("Відсутнє значення фільтру...", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Додаткова інформація")
                    Exit Sub
                End If
            Else
                MsgBox("Немає чого фільтрувати...", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Додаткова інформація")
            End If
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Додаткова інформація")
        End Try
    End Sub
#End Region

End Class
