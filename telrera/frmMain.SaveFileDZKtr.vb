' Builds a text listing of land parcels, one block per parcel marked actual, as coloured lines in
' the list of a single frmLst window by calling AddListItem. Data comes from the mData tables
' parcel, ownship, part, point and pkt, plus module values in mdlMain. Each block has a header, a
' BL section with the parcel contour, an SR section with owners and attributes that repeats the
' contour, a CL section per part, and NB sections for the ids that GetSm leaves in mdlMain.iSm.
' Contour coordinates are found by going from point rows to pkt rows through point_id, and GetSm
' must run before iSm is read.
Option Strict Off
Option Explicit On 
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Запис у файл ДЗК1"
    Private Sub SaveFileDZKtr()
        ' clrItem colours only the SR and SC lines, cBackColor colours all other data lines, and
        ' the header line uses LightPink.
        Dim clrItem As Color = Color.LightYellow
        Dim cBackColor As Color = Color.AliceBlue

        ' One window is created for the whole run, so the lines of every parcel pile up in the
        ' same list.
        Dim fDZK As New frmLst

        Dim iCount As Integer = 0
        Dim j As Integer = 0

        ' With no parcel rows at all, the user gets a message and no window is created.
        If mData.Tables("parcel").Rows.Count <= 0 Then 'Якщо не має запису то вихід
            MsgBox("Немає даних для запису", MsgBoxStyle.OkOnly, "Не мудруй...")
            Exit Sub
        End If

        Dim rowParcelArr(), rowOwnerArr(), rowPointArr(), rowObjectArr(), rowPartArr() As DataRow
        Dim sNP() As String
        Dim k As Integer = 0
        Dim rowParcel, rowOwner, rowPoint, rowPart, rowSection As DataRow
        Dim sSc As String
        Dim i As Integer
        Dim X() As Double, Y() As Double

        '********** Записую контур угідь *************
        ''' Парцел
        rowParcelArr = mData.Tables("parcel").Select()
        For Each rowParcel In rowParcelArr
            ' Rows whose actual flag is not True are skipped, and they produce no lines at all.
            If rowParcel.Item("actual") <> True Then Continue For
            '***Rajon***Obl***
            AddListItem("##" + mdlMain.sOrgan + "#" + Format(Now.Day, "00") + "/" + Format(Now.Month, "00") + "/" + Format(Now.Year, "0000") + "#", fDZK.lstFile, System.Drawing.Color.LightPink)
            AddListItem("BL,", fDZK.lstFile, cBackColor)
            AddListItem("DS=" & Chr(34) & mdlMain.koatu & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("SD=" & Chr(34) & Format(rowParcel.Item("zn"), "00") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            sSc = rowParcel.Item("sc")
            ' As in the registered writer, a code shorter than 7 characters gives BC "001". Only the
            ' first three characters of sc go into BC, while SC below gets the full value.
            If sSc.Length < 7 Then sSc = "0010000"
            AddListItem("BC=" & Chr(34) & sSc.Substring(0, 3) & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("SZ=" & Chr(34) & "га." & Chr(34) & ",", fDZK.lstFile, cBackColor)

            AddListItem("ZM=" & Chr(34) & mdlMain.sRaiZem & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("GL=" & Chr(34) & mdlMain.sGolova & Chr(34) & ",", fDZK.lstFile, cBackColor)

            ' DT uses the short date format of the current culture, so its layout can differ from
            ' the header date.
            AddListItem("DT=" & Chr(34) & (Now).ToShortDateString() & Chr(34) & ",", fDZK.lstFile, cBackColor)
            ' Area is divided by 10000 and printed with four decimals, so 12345 gives 1.2345. The
            ' comma-to-dot replace forces a dot in cultures that use a decimal comma.
            AddListItem("AB=" & Format(rowParcel.Item("area") / 10000, "0.0000").Replace(",", ".") & ",", fDZK.lstFile, cBackColor)
            AddListItem("PB=100.1,", fDZK.lstFile, cBackColor)
            AddListItem("MB=0.0000,", fDZK.lstFile, cBackColor)

            '********Контур угідь*********
            rowPointArr = mData.Tables("point").Select("obj_id=" & rowParcel.Item("id") & " And obj_type=1")
            ' i is the next free slot in X, Y and sNP, and it is reset here for each contour.
            i = 0
            ReDim X(-1), Y(-1), sNP(-1)
            For Each rowPoint In rowPointArr
                '********Точки в об'єкті*********
                rowObjectArr = mData.Tables("pkt").Select("id=" & rowPoint("point_id"))
                'Дістаю з таблиці БД координати контура
                For Each rowPart In rowObjectArr
                    ' The arrays, emptied above, grow by one element per point read, and i counts
                    ' points across every point row, so the arrays hold exactly the points of this
                    ' contour (none if it has none), in the order Select returned them.
                    ReDim Preserve X(i), Y(i)
                    ReDim Preserve sNP(i)
                    X(i) = rowPart.Item("x")
                    Y(i) = rowPart.Item("y")
                    sNP(i) = rowPart.Item("pn")
                    i = i + 1
                Next rowPart
            Next rowPoint
            ' Every point except the last is written with a trailing comma. With 3 points, N=1 and
            ' N=2 end in a comma, and N=3 is written below without one. With no points, the upper
            ' bound is -2 and the loop does not run.
            For k = 0 To (X.Length - 2)
                AddListItem("N=" & (k + 1).ToString & ",NP=" & Chr(34) & sNP(k) & Chr(34) & ",X=" & Format(X(k), "0.00").Replace(",", ".") & ",Y=" & Format(Y(k), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,", fDZK.lstFile, cBackColor)
            Next
            i = X.Length - 1
            ' With empty arrays i is -1, so this guard writes nothing.
            If i >= 0 Then AddListItem("N=" & (i + 1).ToString & ",NP=" & Chr(34) & sNP(i) & Chr(34) & ",X=" & Format(X(i), "0.00").Replace(",", ".") & ",Y=" & Format(Y(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00", fDZK.lstFile, cBackColor)
            ' iCount counts the parcels that were written.
            iCount = iCount + 1

            '*******Контур угідь********

            AddListItem("SR,", fDZK.lstFile, clrItem)
            '***Cod***
            AddListItem("SC=" & Chr(34) & rowParcel.Item("sc") & Chr(34) & ",", fDZK.lstFile, clrItem)
            ' The owners are fetched once here and used twice: first for the NM names, then for
            ' the type-dependent lines further down.
            rowOwnerArr = mData.Tables("ownship").Select("parcel_id=" & rowParcel.Item("id"))
            For Each rowOwner In rowOwnerArr
                '***Name***
                AddListItem("NM=" & Chr(34) & rowOwner.Item("nm") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            Next rowOwner
            '**************************************************************************
            AddListItem("AD=" & Chr(34) & rowParcel.Item("ad") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("PF=" & Chr(34) & rowParcel.Item("pf") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("AS=" & Format(rowParcel.Item("area") / 10000, "0.0000").Replace(",", ".") & ",", fDZK.lstFile, cBackColor)
            AddListItem("PS=0.00,", fDZK.lstFile, cBackColor)
            AddListItem("MS=0.0000,", fDZK.lstFile, cBackColor)
            AddListItem("CM=" & Chr(34) & rowParcel.Item("tx") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("KZ=" & Chr(34) & rowParcel.Item("kz") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("CV=" & Chr(34) & rowParcel.Item("cv") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("LM=" & Chr(34) & rowParcel.Item("lm") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("FL=" & Chr(34) & rowParcel.Item("fl") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("PZ=" & Chr(34) & rowParcel.Item("pz") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("LS=" & Chr(34) & rowParcel.Item("ls") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("TD=" & Chr(34) & rowParcel.Item("td") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("PV=" & Chr(34) & rowParcel.Item("pv") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("LE=" & Chr(34) & rowParcel.Item("le") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("SL=" & Chr(34) & rowParcel.Item("sl") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            AddListItem("TM=" & Chr(34) & rowParcel.Item("tm") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            '***Owner***
            For Each rowOwner In rowOwnerArr
                '***Owner Type***
                Dim slRowTxv As String = rowOwner.Item("tv")
                Dim sTVOut() As String = slRowTxv.Split(CChar("|"))
                ' For an owner type of "Ф", the pp and kf values are written as PP and KF. For any
                ' other type, kf is written under the key KU and no PP line appears.
                If sTVOut(0) = "Ф" Then
                    AddListItem("PP=" & Chr(34) & rowOwner.Item("pp") & Chr(34) & ",", fDZK.lstFile, cBackColor)
                    AddListItem("KF=" & Chr(34) & rowOwner.Item("kf") & Chr(34) & ",", fDZK.lstFile, cBackColor)
                Else
                    AddListItem("KU=" & Chr(34) & rowOwner.Item("kf") & Chr(34) & ",", fDZK.lstFile, cBackColor)
                End If
                AddListItem("AU=" & Chr(34) & rowOwner.Item("au") & Chr(34) & ",", fDZK.lstFile, cBackColor)
            Next rowOwner

            ' The same parcel contour is read again and written a second time, this time inside
            ' the SR section.
            rowPointArr = mData.Tables("point").Select("obj_id=" & rowParcel.Item("id") & " And obj_type=1")
            i = 0
            ReDim X(-1), Y(-1), sNP(-1)
            For Each rowPoint In rowPointArr
                '********Точки в об'єкті*********
                rowObjectArr = mData.Tables("pkt").Select("id=" & rowPoint("point_id"))
                'Дістаю з таблиці БД координати контура
                For Each rowPart In rowObjectArr
                    ReDim Preserve X(i), Y(i)
                    ReDim Preserve sNP(i)
                    X(i) = rowPart.Item("x")
                    Y(i) = rowPart.Item("y")
                    sNP(i) = rowPart.Item("pn")
                    i = i + 1
                Next rowPart
            Next rowPoint
            For k = 0 To (X.Length - 2)
                AddListItem("N=" & (k + 1).ToString & ",NP=" & Chr(34) & sNP(k) & Chr(34) & ",X=" & Format(X(k), "0.00").Replace(",", ".") & ",Y=" & Format(Y(k), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,", fDZK.lstFile, cBackColor)
            Next
            i = X.Length - 1
            If i >= 0 Then AddListItem("N=" & (i + 1).ToString & ",NP=" & Chr(34) & sNP(i) & Chr(34) & ",X=" & Format(X(i), "0.00").Replace(",", ".") & ",Y=" & Format(Y(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00", fDZK.lstFile, cBackColor)
            '*******Контур угідь********
            '********** Записую ділянки угідь ********
            rowPartArr = mData.Tables("part").Select("parcel_id=" & rowParcel.Item("id"))
            j = 0
            For Each rowSection In rowPartArr
                '*******Контур ділянки*****
                j = j + 1
                AddListItem("CL,", fDZK.lstFile, cBackColor)
                ' CI is the constant 1 for every section.
                AddListItem("CI=1,", fDZK.lstFile, cBackColor)
                AddListItem("CN=" & Chr(34) & rowSection.Item("cn") & Chr(34) & ",", fDZK.lstFile, cBackColor)
                AddListItem("AL=" & Format(rowSection.Item("area") / 10000, "0.0000").Replace(",", ".") & ",", fDZK.lstFile, cBackColor)
                AddListItem("PL=0.00,", fDZK.lstFile, cBackColor)
                AddListItem("ML=0.0000,", fDZK.lstFile, cBackColor)
                ' Section points are selected by the section's own id with obj_type=2, not by the
                ' parcel id.
                rowPointArr = mData.Tables("point").Select("obj_id=" & rowSection.Item("id") & " And obj_type=2")
                i = 0
                ' The section arrays start empty, so a section with no points gets no point lines.
                X = New Double(-1) {}
                Y = New Double(-1) {}
                sNP = New String(-1) {}
                For Each rowPoint In rowPointArr
                    '********Точки в об'єкті*********
                    rowObjectArr = mData.Tables("pkt").Select("id=" & rowPoint("point_id"))
                    'Дістаю з таблиці БД координати контура
                    For Each rowPart In rowObjectArr
                        ReDim Preserve X(i), Y(i)
                        ReDim Preserve sNP(i)
                        X(i) = rowPart.Item("x")
                        Y(i) = rowPart.Item("y")
                        sNP(i) = rowPart.Item("pn")
                        i = i + 1
                    Next rowPart
                Next rowPoint
                ' This uses the same comma rule as the parcel contour: every point but the last
                ' ends in a comma.
                For k = 0 To (X.Length - 2)
                    AddListItem("N=" & (k + 1).ToString & ",NP=" & Chr(34) & sNP(k) & Chr(34) & ",X=" & Format(X(k), "0.00").Replace(",", ".") & ",Y=" & Format(Y(k), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,", fDZK.lstFile, cBackColor)
                Next
                i = X.Length - 1
                If i >= 0 Then AddListItem("N=" & (i + 1).ToString & ",NP=" & Chr(34) & sNP(i) & Chr(34) & ",X=" & Format(X(i), "0.00").Replace(",", ".") & ",Y=" & Format(Y(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00", fDZK.lstFile, cBackColor)
            Next rowSection
            '*************************************
            '********* Будівельні об'єкти*********
            Call GetSm(rowParcel.Item("id"))
            ' Each element of iSm except the last produces one NB section. With fewer than two
            ' elements, no NB section is written.
            For j = 0 To (mdlMain.iSm.Length - 2)
                AddListItem("NB,", fDZK.lstFile, cBackColor)
                ' The NB owners are looked up with the iSm value as parcel_id in the ownship
                ' table.
                rowOwnerArr = mData.Tables("ownship").Select("parcel_id=" & mdlMain.iSm(j))
                For Each rowOwner In rowOwnerArr
                    AddListItem("NM=" & Chr(34) & rowOwner.Item("nm") & Chr(34) & ",", fDZK.lstFile, cBackColor)
                Next rowOwner
                ' Points for each NB entry are taken with obj_type=1 under the iSm id, in the same
                ' way as a parcel contour.
                rowPointArr = mData.Tables("point").Select("obj_id=" & mdlMain.iSm(j) & " And obj_type=1")
                i = 0
                For Each rowPoint In rowPointArr
                    '********Точки в об'єкті*********
                    rowObjectArr = mData.Tables("pkt").Select("id=" & rowPoint("point_id"))
                    'Дістаю з таблиці БД координати контура
                    For Each rowPart In rowObjectArr
                        ReDim Preserve X(i), Y(i)
                        ReDim Preserve sNP(i)
                        X(i) = rowPart.Item("x")
                        Y(i) = rowPart.Item("y")
                        sNP(i) = rowPart.Item("pn")
                        i = i + 1
                    Next rowPart
                Next rowPoint
                For k = 0 To (X.Length - 2)
                    AddListItem("N=" & (k + 1).ToString & ",NP=" & Chr(34) & sNP(k) & Chr(34) & ",X=" & Format(X(k), "0.00").Replace(",", ".") & ",Y=" & Format(Y(k), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,", fDZK.lstFile, cBackColor)
                Next
                i = X.Length - 1
                AddListItem("N=" & (i + 1).ToString & ",NP=" & Chr(34) & sNP(i) & Chr(34) & ",X=" & Format(X(i), "0.00").Replace(",", ".") & ",Y=" & Format(Y(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00", fDZK.lstFile, cBackColor)
            Next
            '*************************************
            fDZK.Show()
        Next rowParcel
    End Sub
#End Region
End Class
