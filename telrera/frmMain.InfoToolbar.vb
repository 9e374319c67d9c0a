' Handles the info toolbar of the main form by acting on the in-memory DataSet mData, whose
' parcel, ownship and part tables are changed directly. Rows in lstInfo carry a Tag ending in a
' two-letter column key, while rows in lstDil carry a parcel id in their Tag. Copy fills sBuffer
' with key/value pairs, and Paste writes them into the matching table for every selected parcel;
' Paste reads only what Copy last stored. After a change, FillLstInfo, and sometimes FillLstDil,
' redraws the lists from mData.
Imports VB = Microsoft.VisualBasic
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The button's Tag string picks the action, and one Try block covers every branch.
    ''' </summary>
    Private Sub tbInfo_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbInfo.ButtonClick
        Try
            Select Case e.Button.Tag
                Case "bEditInfo" 'редактировать информацию для унаследованной базы
                    If lstInfo.SelectedItems.Count > 0 Then
                        Dim itm As ListViewItem
                        Dim a As String
                        For Each itm In lstInfo.SelectedItems
                            a = itm.Tag
                            ' The column key is the last two characters of the Tag, and Val reads
                            ' its leading number. For example, Tag "12sc" gives key "sc" and
                            ' number 12.
                            EditInfo(mData, a.Substring(a.Length - 2, 2), Val(a), itm.SubItems(1).Text, Me, lstInfo, parcelId, itm.SubItems(2).Text, lstDil)
                            ' This runs after every edit, so with several rows selected mainVal
                            ' ends up holding the value from the last edit.
                            mainVal = NewValue
                        Next
                    End If
                Case "bFillForAll"
                    If lstInfo.SelectedItems.Count > 0 Then
                        ' The question is asked once, and the answer then covers all selected
                        ' rows.
                        If MsgBox("Присвоїти дане значення всім ?", vbYesNo, "Увага") = MsgBoxResult.Yes Then
                            Dim itm As ListViewItem
                            Dim a As String
                            For Each itm In lstInfo.SelectedItems
                                a = itm.Tag
                                ' Each selected row sends its own key and value to FillAllForAll,
                                ' which writes that value into every row of the matching table.
                                FillAllForAll(a.Substring(a.Length - 2, 2), itm.SubItems(1).Text)
                            Next
                        End If
                    End If
                Case "tbReg"
                    ' Buttons 3 and 4 act as a pair. Changing one sets the other to the opposite
                    ' state, so the menu checks, status panel and CurrentButton (1 or 2) always
                    ' match the pushed button before the list is reloaded.
                    If tbInfo.Buttons(3).Pushed Then
                        tbInfo.Buttons(4).Pushed = False
                        cMnuR.Checked = True
                        cMnuDzk.Checked = False
                        stBar.Panels(1).Text = "РАЙОН"
                        CurrentButton = 1
                    Else
                        tbInfo.Buttons(4).Pushed = True
                        cMnuR.Checked = False
                        cMnuDzk.Checked = True
                        stBar.Panels(1).Text = "ДЗК"
                        CurrentButton = 2
                    End If
                    FillLstInfo(parcelId)
                Case "tbDzk"
                    ' Mirror of the branch above, with the roles of buttons 3 and 4 swapped.
                    If tbInfo.Buttons(4).Pushed Then
                        tbInfo.Buttons(3).Pushed = False
                        cMnuR.Checked = False
                        cMnuDzk.Checked = True
                        stBar.Panels(1).Text = "ДЗК"
                        CurrentButton = 2
                    Else
                        tbInfo.Buttons(3).Pushed = True
                        cMnuR.Checked = True
                        cMnuDzk.Checked = False
                        stBar.Panels(1).Text = "РАЙОН"
                        CurrentButton = 1
                    End If
                    FillLstInfo(parcelId)
                Case "tbAuto"
                    ' The toolbar event args are passed straight to the menu handlers.
                    mnuServ_Click(sender, e)
                Case "tbExel"
                    mnuExel_Click(sender, e)
                Case "tbKK"
                    mnuKK_Click(sender, e)
                Case "tbCopy"
                    If lstInfo.SelectedItems.Count > 0 Then
                        ' Button 12 is enabled only when the copy captured at least one row.
                        ' Copying with nothing selected disables it and keeps the old buffer.
                        tbInfo.Buttons(12).Enabled = True
                        ' ReDim without Preserve drops the earlier buffer, and the new buffer
                        ' holds one slot per selected row.
                        ReDim sBuffer(lstInfo.SelectedItems.Count - 1)
                        Dim itm As ListViewItem
                        Dim i As Int16
                        i = 0
                        For Each itm In lstInfo.SelectedItems
                            ' The key is the first two characters of the item text. Paste
                            ' lowercases it, so "SC..." is stored as "SC" and matched as "sc".
                            sBuffer(i).key = VB.Left(itm.Text, 2)
                            sBuffer(i).val = itm.SubItems(1).Text
                            i += 1
                        Next
                    Else
                        tbInfo.Buttons(12).Enabled = False
                    End If
                Case "tbPaste"
                    If lstDil.SelectedItems.Count > 0 Then
                        If MsgBox("Ви дійсно бажаєте вибраним ділянкам присвоїти значення буферу обміну ?", vbYesNo, "Додаткова Інформація") = MsgBoxResult.Yes Then
                            Dim itm As ListViewItem
                            Dim r As DataRow
                            Dim rr() As DataRow
                            Dim i As Int16
                            ' Each buffered pair is handled on its own, and its lowercased key
                            ' decides which table receives the value. Keys not listed are skipped.
                            For i = 0 To sBuffer.Length - 1
                                Select Case sBuffer(i).key.ToLower
                                    Case "sc", "ad", "tx", "pv", "fl", "pf", "cv", "cp", "lm", "pz", "kz", "td", "ls", "le", "tm", "zn", "sl", "ev"
                                        For Each itm In lstDil.SelectedItems
                                            ' The parcel row is found by the id in the list item's
                                            ' Tag. Exit For means only the first matching row is
                                            ' written.
                                            rr = mData.Tables("parcel").Select("id=" & (Val(itm.Tag)))
                                            For Each r In rr
                                                If sBuffer(i).key.ToLower = "kz" Then
                                                    ' The "kz" column gets the number that Val reads
                                                    ' from the text, not the text itself.
                                                    r(sBuffer(i).key.ToLower) = Val(sBuffer(i).val)
                                                Else
                                                    r(sBuffer(i).key.ToLower) = sBuffer(i).val
                                                End If
                                                Exit For
                                            Next
                                        Next
                                        ' The parcel list is rebuilt after an "sc" change only
                                        ' when iView is set.
                                        If sBuffer(i).key.ToLower = "sc" And iView Then FillLstDil()
                                    Case "nm", "au", "kf", "dn", "fg", "ed", "gr", "pp", "ns", "rs", "tv" ' длф унаследованной
                                        For Each itm In lstDil.SelectedItems
                                            ' Ownship rows are found by parcel_id, and only the
                                            ' first one for each parcel is changed.
                                            rr = mData.Tables("ownship").Select("parcel_id=" & (Val(itm.Tag)))
                                            For Each r In rr
                                                r(sBuffer(i).key.ToLower) = sBuffer(i).val
                                                Exit For
                                            Next
                                        Next
                                        ' The parcel list is rebuilt after an "nm" change only
                                        ' when iView is not set.
                                        If sBuffer(i).key.ToLower = "nm" And Not iView Then
                                            FillLstDil()
                                        End If
                                    Case "cn"
                                        For Each itm In lstDil.SelectedItems
                                            ' Part rows are found by parcel_id, and again only the
                                            ' first row is written.
                                            rr = mData.Tables("part").Select("parcel_id=" & (Val(itm.Tag)))
                                            For Each r In rr
                                                r(sBuffer(i).key.ToLower) = sBuffer(i).val
                                                Exit For
                                            Next
                                        Next
                                End Select
                            Next
                            ' The info list is redrawn for the first selected parcel only.
                            For Each itm In lstDil.SelectedItems
                                FillLstInfo(Val(itm.Tag))
                                Exit For
                            Next
                        End If
                    End If
                Case "tbClear"
                    SelectPosybleSm()
                Case "tbClearK"
                    ClearKv()
            End Select
        Catch
            ' Any error ends the action with a message, and rows written before the error stay
            ' changed.
            MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Додаткова інформація")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' For each actual parcel, an "sc" value of exactly 7 characters is cut to its last four. For
    ''' example, "1234567" becomes "4567". A second run leaves these values alone, since they now
    ''' have length 4.
    ''' </summary>
    Private Sub ClearKv()
        Dim parcelRow As DataRow
        For Each parcelRow In mData.Tables("parcel").Rows
            If parcelRow.Item("actual") = True Then
                Dim a As String
                a = parcelRow.Item("sc")
                If a.Length = 7 Then
                    parcelRow.Item("sc") = a.Substring(3, 4)
                End If
            End If
        Next
        MsgBox("Ok !!!")
    End Sub

    Private Sub ByPoints()


    End Sub

    ''' <summary>
    ''' Selects in lstDil the non-actual parcels that look linked to other parcels. First come those
    ''' sharing an owner name with an actual parcel. Then come non-actual parcels sharing an owner
    ''' name and an equal area with a non-actual parcel that is not yet selected.
    ''' </summary>
    Private Sub SelectPosybleSm()
        Dim parcelRow As DataRow = Nothing
        Dim id As Integer
        Dim itm As ListViewItem
        ' The selection is cleared first, so only matches from this run stay selected.
        For Each itm In lstDil.Items
            itm.Selected = False
        Next

        ' але треба вибрати тільки ті які ще не приєднані

        'спочатку знаходимо всі вже приєднані ділянки
        Dim sOwnName As String
        Dim bSelected As Boolean
        Dim owns() As DataRow
        Dim own As DataRow
        Dim prc() As DataRow
        Dim p As DataRow
        For Each parcelRow In mData.Tables("parcel").Rows
            If parcelRow.Item("actual") = True Then
                id = parcelRow.Item("id")
                ' The owner name is taken from the first ownship row of the parcel.
                owns = mData.Tables("ownship").Select("parcel_id=" & id)
                For Each own In owns
                    sOwnName = own.Item("nm")
                    Exit For
                Next
                ' Single quotes are doubled so the name fits inside the filter literal. For
                ' example, O'Neil becomes 'O''Neil'.
                owns = mData.Tables("ownship").Select("nm='" & Replace(sOwnName, "'", "''") & "'")
                For Each own In owns
                    If Not own.Item("parcel_id") = id Then
                        prc = mData.Tables("parcel").Select("id=" & own.Item("parcel_id"))
                        For Each p In prc
                            ' A parcel with the same owner is selected only when it is not actual.
                            If p.Item("actual") = False Then
                                For Each itm In lstDil.Items
                                    If itm.Tag = own.Item("parcel_id") Then
                                        itm.Selected = True
                                    End If
                                Next
                            End If
                            Exit For
                        Next
                    End If
                Next
            End If
        Next

        'далі переходимо до стандартного методу пошуку
        For Each parcelRow In mData.Tables("parcel").Rows
            ' This pass looks at non-actual parcels, and it skips those whose list item the first
            ' pass already selected.
            If parcelRow.Item("actual") = False Then
                id = parcelRow.Item("id")
                ' bSelected takes the state of the list item whose Tag equals this parcel's id.
                For Each itm In lstDil.Items
                    If itm.Tag = id Then
                        If itm.Selected Then
                            bSelected = True
                        Else
                            bSelected = False
                        End If
                    End If
                Next
                If bSelected = False Then
                    owns = mData.Tables("ownship").Select("parcel_id=" & id)
                    For Each own In owns
                        sOwnName = own.Item("nm")
                        Exit For
                    Next
                    owns = mData.Tables("ownship").Select("nm='" & Replace(sOwnName, "'", "''") & "'")
                    For Each own In owns
                        If Not own.Item("parcel_id") = id Then
                            prc = mData.Tables("parcel").Select("id=" & own.Item("parcel_id"))
                            For Each p In prc
                                If p.Item("actual") = False Then
                                    ' Sharing the owner is not enough here: the two parcels must
                                    ' also have equal "area" values.
                                    If parcelRow.Item("area") = p.Item("area") Then
                                        For Each itm In lstDil.Items
                                            If itm.Tag = own.Item("parcel_id") Then
                                                itm.Selected = True
                                            End If
                                        Next
                                    End If
                                End If
                                Exit For
                            Next
                        End If
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes one value into the given column of every row in the table that the key selects.
    ''' Parcel keys go to parcel, owner keys to ownship, and "cn" to part.
    ''' </summary>
    Private Sub FillAllForAll(ByVal mKey As String, ByVal mVal As String)
        Dim r() As DataRow
        Select Case mKey
            Case "ad", "tx", "pv", "fl", "pf", "cv", "cp", "lm", "pz", "kz", "td", "ls", "le", "tm", "zn", "sl"
                r = mData.Tables("parcel").Select()
            Case "ev" ' длф сособого как вступивший в дело собственности
                r = mData.Tables("parcel").Select()
            Case "nm", "au", "kf", "dn", "fg", "ed", "gr", "tv", "pp", "ns", "rs" ' длф унаследованной
                r = mData.Tables("ownship").Select()
            Case "cn"
                r = mData.Tables("part").Select()
        End Select
        Dim myR As DataRow
        ' With Resume Next, a row whose assignment fails is passed over and the loop goes on.
        On Error Resume Next
        For Each myR In r
            If mKey = "kz" Then
                ' The "kz" column receives a number read by Val, as in Paste.
                myR(mKey) = Val(mVal)
            ElseIf mKey = "fl" Then
                ' For "fl", the "actual" flag is set too: False when the value is "0", True for
                ' anything else.
                If mVal = "0" Then
                    myR.Item("actual") = False
                Else
                    myR.Item("actual") = True
                End If
                myR(mKey) = mVal
            Else
                myR(mKey) = mVal
            End If
        Next
    End Sub

End Class
