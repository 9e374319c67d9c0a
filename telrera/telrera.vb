' Handles main-form actions over the DataSet mData. It exports flagged parcels, with their first
' owner and land-category areas, to a new Excel worksheet. It also edits or deletes the tenant
' record tied to OrendaId through the frmOrenda dialog and the shared fields oNM, oAU, oPP, oKF
' and CurrOrenda, and copies addresses between the parcel and ownship tables. The ownship, part
' and orenda tables link to parcel by parcel_id matching parcel's id, and each handler finds rows
' with DataTable.Select on those keys. F12 in lstInfo reveals the two address-copy buttons, and
' any other key hides them again.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub mnuParcelToExel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuParcelToExel.Click
        'Перевіримо, чи встановлено MS Excel...
        Try
            Dim aRow As DataRow, aRows() As DataRow
            Dim pRow As DataRow, pRows() As DataRow
            Dim xl As New Excel.Application, wro_xl As New Excel.Worksheet, cntRow As Integer
            'Перевіримо, чи встановлено MS Excel....
            If xl Is Nothing Then MsgBox("Не можу запустити Excel", vbCritical, "Додаткова інформація") : Exit Sub
            'Перевіримо, чи має місце якась інфа у таблиці Parcel....
            If mData.Tables("parcel").Rows.Count > 0 Then
                Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' Row 1 holds the header, so data starts at row 2 and column 1 gets cntRow-1 as
                ' the running number: the third exported parcel lands on row 4, numbered 3.
                cntRow = 1
                pRows = mData.Tables("parcel").Select("fl=1")
                ' Adds a workbook and then a further worksheet to it; the cast goes through
                ' _Workbook to reach Worksheets.Add and back to Worksheet.
                wro_xl = CType(CType(xl.Workbooks.Add, Excel._Workbook).Worksheets.Add, Excel.Worksheet)
                With wro_xl
                    'Сформуємо заголовок таблиці...
                    .Cells(cntRow, 1) = "№ з/п"
                    .Cells(cntRow, 2) = "Назва власника"
                    .Cells(cntRow, 3) = "Адреса ділянки"
                    .Cells(cntRow, 4) = "Адреса власника"
                    .Cells(cntRow, 5) = "Код власника"
                    .Cells(cntRow, 6) = "Паспортні дані"
                    .Cells(cntRow, 7) = "Номер ділянки"
                    .Cells(cntRow, 8) = "Всього земель, га."
                    .Cells(cntRow, 9) = "Всього с/г угідь"
                    .Cells(cntRow, 10) = "Рілля"
                    .Cells(cntRow, 11) = "Сади"
                    .Cells(cntRow, 12) = "Сіножаті"
                    .Cells(cntRow, 13) = "Пасовища"
                    .Cells(cntRow, 14) = "Інші"
                    For Each pRow In pRows
                        Dim rillya As Double, sady As Double, sinozhati As Double, pasovyshcha As Double, rest As Double
                        'Обнулимо змінні...
                        rillya = 0 : sady = 0 : sinozhati = 0 : pasovyshcha = 0 : rest = 0
                        cntRow = cntRow + 1
                        ' Owner rows are matched by parcel_id, and the filter text is built by
                        ' concatenation, so id has to format as a plain number.
                        aRows = mData.Tables("ownship").Select("parcel_id=" & pRow.Item("id"))
                        .Cells(cntRow, 1) = (cntRow - 1).ToString
                        ' Exit For means only the first matching owner fills columns 2 to 6. A
                        ' parcel with no owner rows leaves those columns empty, and its own
                        ' address in column 3 is skipped too, because that is written inside this
                        ' loop.
                        For Each aRow In aRows
                            .Cells(cntRow, 2) = aRow.Item("nm")
                            .Cells(cntRow, 3) = pRow.Item("ad")
                            .Cells(cntRow, 4) = aRow.Item("au")
                            .Cells(cntRow, 5) = aRow.Item("kf")
                            .Cells(cntRow, 6) = aRow.Item("pp")
                            Exit For
                        Next
                        .Cells(cntRow, 7) = pRow.Item("sc")
                        'Тут обчислюємо площі...
                        .Cells(cntRow, 8) = (pRow.Item("area") / 10000)
                        aRows = mData.Tables("part").Select("parcel_id=" & pRow.Item("id"))
                        For Each aRow In aRows
                            Dim iCn As Double
                            ' Val turns the cn text into a number, so "5" and " 5" both go to
                            ' rillya. Any code other than 5, 8, 11 or 12 falls into rest,
                            ' including empty text, which Val reads as 0.
                            iCn = Val(aRow.Item("cn"))
                            If iCn = 5.0 Then
                                rillya += aRow.Item("area")
                            ElseIf iCn = 8.0 Then
                                sady += aRow.Item("area")
                            ElseIf iCn = 11.0 Then
                                sinozhati += aRow.Item("area")
                            ElseIf iCn = 12.0 Then
                                pasovyshcha += aRow.Item("area")
                            Else
                                rest += aRow.Item("area")
                            End If
                        Next
                        ' Column 9 sums only the four named categories and leaves rest out: rillya
                        ' 30000 and sady 5000 with rest 2000 give 3.5 here and 0.2 in column 14.
                        .Cells(cntRow, 9) = ((rillya + sady + sinozhati + pasovyshcha) / 10000)
                        .Cells(cntRow, 10) = (rillya / 10000)
                        .Cells(cntRow, 11) = (sady / 10000)
                        .Cells(cntRow, 12) = (sinozhati / 10000)
                        .Cells(cntRow, 13) = (pasovyshcha / 10000)
                        .Cells(cntRow, 14) = (rest / 10000)
                    Next
                End With
                ' Excel is shown only after all cells are filled, and the workbook is left open
                ' for the user to save.
                xl.Visible = True
                Cursor = System.Windows.Forms.Cursors.Default
            Else
                ' With no parcel rows, the Excel instance already started is closed before the
                ' message appears.
                xl.Quit()
                MsgBox("Немає даних для здійснення операції...", MsgBoxStyle.Information, "Додаткова інформація") : Exit Sub
            End If
        Catch ex As Exception
            ' The wait cursor is restored here too, since a failure inside the loop skips the
            ' reset that follows it.
            Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, vbCritical, "Додаткова інформація")
        End Try
    End Sub

    Private Sub bDelOrenda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bDelOrenda.Click
        Try
            Dim aRow As DataRow, aRows() As DataRow
            ' Nothing happens when no tenant record is current or the user answers No.
            If OrendaId > 0 Then
                If MsgBox("Ви дійсно бажаєте видалити інформацію про орендаря ?", vbYesNo, "Додаткова інформація") = vbYes Then
                    ' Delete marks an already stored row as Deleted for a later update, while a
                    ' row added since the last AcceptChanges is removed outright.
                    aRows = mData.Tables("orenda").Select("id=" & OrendaId)
                    ' After the loop OrendaId is reset to 0, so the next bOrenda click starts with
                    ' blank fields and adds a fresh row.
                    For Each aRow In aRows
                        'Видаляємо цей запис....
                        aRow.Delete()
                    Next
                    'Обнулимо код орендаря....
                    OrendaId = 0
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bOrenda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOrenda.Click
        Try
            'Перевіримо наявність даних по землекористувачу...
            If mData.Tables("parcel").Rows.Count > 0 Then
                ' The dialog opens only when the parcel table has rows, since a new tenant row is
                ' linked to a parcel through parcelId.
                Dim aRow As DataRow, aRows() As DataRow
                Dim fOrenda As frmOrenda
                ' The shared fields are filled from the current tenant row, or blanked when there
                ' is none, and are then copied into the dialog's text boxes.
                If OrendaId > 0 Then
                    aRows = mData.Tables("orenda").Select("id=" & OrendaId)
                    For Each aRow In aRows
                        oNM = aRow.Item("nm")
                        oAU = aRow.Item("au")
                        oPP = aRow.Item("pp")
                        oKF = aRow.Item("kf")
                        Exit For
                    Next
                Else
                    oNM = "" : oAU = "" : oPP = "" : oKF = ""
                End If
                fOrenda = New frmOrenda
                fOrenda.tNm.Text = oNM : fOrenda.tAU.Text = oAU
                fOrenda.tKF.Text = oKF : fOrenda.tPP.Text = oPP
                'Відкриємо вікно...
                fOrenda.ShowDialog(Me)
                ' Disposing the form leaves oNM, oAU, oPP, oKF and CurrOrenda as they are, and
                ' they are read below to decide whether and what to write back.
                fOrenda.Dispose()
                'Перевіримо змінна CurrOrenda - чи здійснені зміни у вікні frmOrenda....
                If CurrOrenda = True Then
                    'Проведено зміни у вікні frmOrenda....
                    If OrendaId > 0 Then
                        'Маємо наявну орендарську інфу, викор. код OrendaId....
                        aRows = mData.Tables("orenda").Select("id=" & OrendaId)
                        ' An existing record is updated in place, and only the first row with this
                        ' id is touched.
                        For Each aRow In aRows
                            aRow.Item("nm") = oNM
                            aRow.Item("au") = oAU
                            aRow.Item("pp") = oPP
                            aRow.Item("kf") = oKF
                            Exit For
                        Next
                    Else
                        'Додаємо нову інфу в таблицю....
                        aRow = mData.Tables("orenda").NewRow
                        aRow.Item("nm") = oNM : aRow.Item("au") = oAU
                        aRow.Item("pp") = oPP : aRow.Item("kf") = oKF
                        aRow.Item("parcel_id") = parcelId
                        ' id is read back after Rows.Add, so the table itself has to fill it, for
                        ' example through an auto-increment column.
                        mData.Tables("orenda").Rows.Add(aRow)
                        'Передамо ключ запису в OrendaId....
                        OrendaId = aRow.Item("id")
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any error from the lookups, the dialog or the write-back is shown as a message box.
            MsgBox(ex.Message, vbCritical, "Додаткова інформація")
        End Try
    End Sub

    Private Sub lstInfo_TabStopChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstInfo.TabStopChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim oRow As DataRow, pRow As DataRow, pRows() As DataRow
            For Each oRow In DataReg.Tables("ownship").Rows
                pRows = DataReg.Tables("parcel").Select("id=" & oRow.Item("parcel_id"))
                For Each pRow In pRows

                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstInfo.KeyDown
        Try
            ' F12 reveals b1 and b2; every other key hides them, so they stay visible only until
            ' the next key press in lstInfo.
            Select Case e.KeyCode
                Case Keys.F12
                    b1.Visible = True : b2.Visible = True
                Case Else
                    b1.Visible = False : b2.Visible = False
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub b1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b1.Click
        Try
            Dim oRow As DataRow, pRow As DataRow, oRows() As DataRow
            ' Copies each parcel's ad into au of every ownship row for that parcel, overwriting
            ' the owner address that was there.
            For Each pRow In mData.Tables("parcel").Rows
                oRows = mData.Tables("ownship").Select("parcel_id=" & pRow.Item("id"))
                For Each oRow In oRows
                    oRow.Item("au") = pRow.Item("ad")
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub b2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles b2.Click
        Try
            Dim oRow As DataRow, pRow As DataRow, pRows() As DataRow
            ' The reverse copy: a parcel with several owner rows ends up with the au of the last
            ' one visited, since each pass overwrites ad.
            For Each oRow In mData.Tables("ownship").Rows
                pRows = mData.Tables("parcel").Select("id=" & oRow.Item("parcel_id"))
                For Each pRow In pRows
                    pRow.Item("ad") = oRow.Item("au")
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Because it is nested, this structure is named frmMain.ArtPoints from outside the form.
    ''' </summary>
    Public Structure ArtPoints
        Public x As Double
        Public y As Double
    End Structure

    Public Structure RealPK
        ''' <summary>
        ''' Both arrays start as Nothing and are sized separately, so nothing here keeps their
        ''' lengths equal.
        ''' </summary>
        Public x() As Double
        Public y() As Double
    End Structure

End Class

Public Structure Change
    ''' <summary>
    ''' A default Change has go and oType set to False and t1, t2 and Key set to Nothing.
    ''' </summary>
    Public go As Boolean
    Public oType As Boolean
    Public t1 As String
    Public t2 As String
    Public Key As String
End Structure
'Ключ PointsSpliter....
Public Enum PointsSpliter
    ''' <summary>
    ''' Members start at 1, so a default PointsSpliter value of 0 matches none of them.
    ''' </summary>
    PointName = 1
    PointX = 2
    PointY = 3
End Enum
'Структура myBuffer представляє собою буфер для копіювання, у який поміщаються k,v("Keys")....
Public Structure myBuffer
    ''' <summary>
    ''' Dim inside a Structure declares a public field, so key and val are as accessible as the
    ''' Public fields above.
    ''' </summary>
    Dim key As String
    Dim val As String
End Structure
