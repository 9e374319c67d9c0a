' Exports the form's parcel data to a text file with an .in4 extension in sMainPathFiles, written
' as tagged KEY=value, lines. A header line and a BL block come first. Then comes an SR block for
' each parcel row marked actual, holding its owners, parcel fields, first lease row, ownership
' shares and boundary points, plus a CL block with points for each of its parts. NB blocks for
' parcels not marked actual come after all SR blocks, so the two groups never interleave. Rows are
' joined across the parcel, ownship, orenda, point, pkt and part tables by DataTable.Select
' filters built from id columns.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Форматтвання та запис у файли"

    ''' <summary>
    ''' Reads mData, sMainPathFiles, iCodePage, sOrgan, koatu, sRaiZem and sGolova from the form,
    ''' and asks the user one yes/no question before any file is opened.
    ''' </summary>
    Private Sub SaveFileRegion()
        ' A failing statement stops the export: the file is closed and the error goes on to the
        ' caller, so that a partial file is not reported as written.
        On Error GoTo CloseFile
        Dim fs As FileStream
        Dim iParcelCount As Integer = 0
        Dim iPartCount As Integer = 0
        Dim DRSOwnship As DataRow()
        Dim DROwnships As DataRow()
        Dim DRSExtent As DataRow()
        Dim DRSPart As DataRow()
        Dim DRSPoint As DataRow()
        Dim mXCoords() As String
        Dim dX() As Double
        Dim dY() As Double
        Dim sTemp As String
        Dim i As Integer = 0
        Dim DRParcel As DataRow
        Dim DRPart As DataRow
        Dim DROwnship As DataRow
        Dim DRExtent As DataRow
        Dim DRPoint As DataRow
        Dim sw As StreamWriter
        Dim iPointCount As Integer = 0

        ' With no parcel rows no file is created, and only a message box is shown.
        If mData.Tables("parcel").Rows.Count > 0 Then
            Dim bAllAreaForSSZ As Boolean

            ' Yes sends pp and au through SetPPForRegion and SetAUForRegion for owners whose tv
            ' value contains a '|' separator; No writes them as stored.
            Dim res As MsgBoxResult = MsgBox("Записувати співвласників як для району...?", MsgBoxStyle.YesNo, "Додаткова інформація")

            If res = vbYes Then
                bAllAreaForSSZ = True
            Else
                bAllAreaForSSZ = False
            End If

            ' Select with no filter returns every parcel row. The array is walked twice: first for
            ' actual parcels, then for the rest.
            DRSOwnship = mData.Tables("parcel").Select()
            ' The backslash is appended to the form's path field itself, so later uses of
            ' sMainPathFiles also see the changed value.
            If sMainPathFiles.Substring(sMainPathFiles.Length - 1, 1) <> "\" Then
                sMainPathFiles = sMainPathFiles & "\"
            End If

            ' The name is ddMMyyyyHHmmss from the local clock, fourteen digits. FileMode.Create
            ' replaces an existing file, so two exports in the same second leave only the later
            ' one.
            Dim l_fname As String = _
           Format(Now.Day, "00") & _
           Format(Now.Month, "00") & _
           Format(Now.Year, "0000") & _
           Format(Now.Hour, "00") & _
           Format(Now.Minute, "00") & _
           Format(Now.Second, "00")

            fs = New FileStream(sMainPathFiles & l_fname & ".in4", FileMode.Create)
            ' An iCodePage of 1 selects code page 866, and any other value selects 1251.
            If iCodePage = 1 Then
                sw = New StreamWriter(fs, System.Text.Encoding.GetEncoding(866))
            Else
                sw = New StreamWriter(fs, System.Text.Encoding.GetEncoding(1251))
            End If
            With sw
                ' Header line: two hashes, sOrgan, a hash, the date as dd/MM/yyyy, and a closing
                ' hash.
                .WriteLine("##" & sOrgan & "#" & Format(Now.Day, "00") & "/" & _
                Format(Now.Month, "00") & "/" & Format(Now.Year, "0000") & "#")
            End With

            ' The BL block holds the export-wide fields. Each line ends with a comma.
            sw.WriteLine("BL,")
            sw.WriteLine("DS=" & """" & koatu & """" & ",")
            sw.WriteLine("SD=""00"",")
            sw.WriteLine("BC=""10"",")
            sw.WriteLine("SZ=""га."",")
            sw.WriteLine("ZM=" & """" & sRaiZem & """" & ",")
            sw.WriteLine("GL=" & """" & sGolova & """" & ",")
            sw.WriteLine("DT=" & """" & Now.ToShortDateString & """" & ",")
            For Each DRParcel In DRSOwnship
                If DRParcel("actual") = True Then
                    iParcelCount += 1

                    sw.WriteLine("SR,")
                    sw.WriteLine("SC=" & """" & DRParcel("sc") & """" & ",")
                    ' Owners are looked up once and used twice, names here and shares further
                    ' down, both in the same row order.
                    DROwnships = mData.Tables("ownship").Select("parcel_id=" & DRParcel("id"))

                    For Each DROwnship In DROwnships
                        sw.WriteLine("NM=" & """" & DROwnship("nm") & """" & ",")
                    Next
                    sw.WriteLine("AD=" & """" & DRParcel("ad") & """" & ",")
                    sw.WriteLine("PF=" & """" & DRParcel("pf") & """" & ",")
                    ' Area is divided by 10000 and given four decimals, and Replace turns a
                    ' culture's decimal comma into a dot: 12345 becomes 1.2345.
                    sw.WriteLine("AS=" & Format(DRParcel("area") / 10000, "0.0000").Replace(",", ".") & ",")
                    sw.WriteLine("PS=0.00,")
                    sw.WriteLine("MS=0.0000,")
                    ' CM and TX are both filled from the tx column.
                    sw.WriteLine("CM=" & """" & DRParcel("tx") & """" & ",")
                    sw.WriteLine("TX=" & """" & DRParcel("tx") & """" & ",")
                    sw.WriteLine("KZ=" & """" & DRParcel("kz") & """" & ",")
                    sw.WriteLine("CV=" & """" & DRParcel("cv") & """" & ",")
                    sw.WriteLine("LM=" & """" & DRParcel("lm") & """" & ",")
                    sw.WriteLine("FL=" & """" & DRParcel("fl") & """" & ",")
                    sw.WriteLine("PZ=" & """" & DRParcel("pz") & """" & ",")
                    sw.WriteLine("LS=" & """" & DRParcel("ls") & """" & ",")
                    sw.WriteLine("TD=" & """" & DRParcel("td") & """" & ",")
                    sw.WriteLine("PV=" & """" & DRParcel("pv") & """" & ",")
                    sw.WriteLine("LE=" & """" & DRParcel("le") & """" & ",")
                    sw.WriteLine("SL=" & """" & DRParcel("sl") & """" & ",")
                    sw.WriteLine("TM=" & """" & DRParcel("tm") & """" & ",")
                    sw.WriteLine("ID=" & """" & DRParcel("curr_id") & """" & ",")

                    Dim DROrenda As DataRow()
                    ' Only the first matching lease row is written, because Exit For leaves the
                    ' loop after it.
                    DROrenda = mData.Tables("orenda").Select("parcel_id=" & DRParcel("id"))
                    If DROrenda.Length > 0 Then
                        For Each DROrend As DataRow In DROrenda
                            sw.WriteLine("ON=" & """" & DROrend("nm") & """" & ",")
                            sw.WriteLine("OA=" & """" & DROrend("au") & """" & ",")
                            sw.WriteLine("OP=" & """" & DROrend("pp") & """" & ",")
                            sw.WriteLine("OK=" & """" & DROrend("kf") & """" & ",")
                            Exit For
                        Next
                    End If

                    For Each DROwnship In DROwnships
                        ' tv is split on '|'. A first element of Ф gives PP and KF lines; any
                        ' other value gives a KU line from the same kf column. For example, 'Ф|x'
                        ' with Yes writes SetPPForRegion(pp), then KF, then SetAUForRegion(au),
                        ' while a plain 'Ф' writes pp and au as stored.
                        sTemp = DROwnship("tv")
                        Dim pvValue() As String = sTemp.Split("|")
                        If pvValue(0) = "Ф" Then
                            If pvValue.Length > 1 Then
                                If bAllAreaForSSZ = True Then
                                    sw.WriteLine("PP=" & """" & SetPPForRegion(DROwnship("pp")) & """" & ",")
                                Else
                                    sw.WriteLine("PP=" & """" & DROwnship("pp") & """" & ",")
                                End If

                            Else
                                sw.WriteLine("PP=" & """" & DROwnship("pp") & """" & ",")
                            End If
                            sw.WriteLine("KF=" & """" & DROwnship("kf") & """" & ",")
                        Else
                            sw.WriteLine("KU=" & """" & DROwnship("kf") & """" & ",")
                        End If

                        If pvValue.Length > 1 Then
                            If bAllAreaForSSZ = True Then
                                sw.WriteLine("AU=" & """" & SetAUForRegion(DROwnship("au")) & """" & ",")
                            Else
                                sw.WriteLine("AU=" & """" & DROwnship("au") & """" & ",")
                            End If
                        Else
                            sw.WriteLine("AU=" & """" & DROwnship("au") & """" & ",")
                        End If

                    Next
                    ' obj_type=1 selects a parcel's boundary points in the point table, and
                    ' obj_type=2 selects a part's. Each point row leads through point_id to pkt
                    ' rows, whose x, y and pn are appended in Select order.
                    DRSExtent = mData.Tables("point").Select("obj_id=" & DRParcel("id") & " And obj_type=1")
                    ' The arrays are emptied, so a parcel without points gets no point lines.
                    iPointCount = 0
                    ReDim dX(-1), dY(-1), mXCoords(-1)

                    For Each DRExtent In DRSExtent 'point -parcel
                        DRSPoint = mData.Tables("pkt").Select("id=" & DRExtent("point_id")) 'pt
                        For Each DRPoint In DRSPoint
                            ' Each pkt row grows all three arrays by one and keeps the earlier
                            ' values.
                            ReDim Preserve dX(iPointCount)
                            ReDim Preserve dY(iPointCount)
                            ReDim Preserve mXCoords(iPointCount)
                            dX(iPointCount) = DRPoint("x")
                            dY(iPointCount) = DRPoint("y")
                            mXCoords(iPointCount) = DRPoint("pn")
                            iPointCount = iPointCount + 1
                        Next
                    Next
                    ' Every point but the last ends with a comma. With three points, N=1 and N=2
                    ' end in ',' and N=3 does not. With no points the upper bound is -2, so
                    ' nothing is written.
                    For i = 0 To dX.Length - 2
                        sw.WriteLine("N=" & (i + 1).ToString & ",NP=" & """" & mXCoords(i) & """" & ",X=" & _
                                           Format(dX(i), "0.00").Replace(",", ".") & ",Y=" & _
                                           Format(dY(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                    Next
                    ' This is -1 when there are no points, which skips the final point line.
                    iPointCount = dX.Length - 1
                    If iPointCount >= 0 Then sw.WriteLine("N=" & (iPointCount + 1).ToString & ",NP=" & """" & mXCoords(iPointCount) & """" & ",X=" & _
                                           Format(dX(iPointCount), "0.00").Replace(",", ".") & ",Y=" & _
                                           Format(dY(iPointCount), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")
                    ' Parts follow the parcel's own points inside its SR block, with one CL block
                    ' per part row.
                    DRSPart = mData.Tables("part").Select("parcel_id=" & DRParcel("id"))
                    iPartCount = 0

                    For Each DRPart In DRSPart
                        iPartCount = iPartCount + 1
                        sw.WriteLine("CL,")
                        ' CI is always written as 1, whatever the part's position.
                        sw.WriteLine("CI=1,")
                        sw.WriteLine("CN=" & """" & DRPart("cn") & """" & ",")
                        ' Part area uses the same divide-by-10000, dot-decimal conversion as AS.
                        sw.WriteLine("AL=" & Format(DRPart("area") / 10000, "0.0000").Replace(",", ".") & ",")
                        sw.WriteLine("PL=0.00,")
                        sw.WriteLine("ML=0.0000,")


                        ' Part points are matched on the part's own id with obj_type=2.
                        DRSExtent = mData.Tables("point").Select("obj_id=" & DRPart("id") & " And obj_type=2")
                        iPointCount = 0
                        ' The arrays are emptied before each part, so its points start fresh and
                        ' a part without points gets no point lines.
                        ReDim dX(-1)
                        ReDim dY(-1)
                        ReDim mXCoords(-1)
                        For Each DRExtent In DRSExtent
                            DRSPoint = mData.Tables("pkt").Select("id=" & DRExtent("point_id"))
                            For Each DRPoint In DRSPoint
                                ReDim Preserve dX(iPointCount)
                                ReDim Preserve dY(iPointCount)
                                ReDim Preserve mXCoords(iPointCount)
                                dX(iPointCount) = DRPoint("x")
                                dY(iPointCount) = DRPoint("y")
                                mXCoords(iPointCount) = DRPoint("pn")
                                iPointCount = iPointCount + 1
                            Next
                        Next
                        ' The same trailing-comma rule applies: every part point but the last ends
                        ' with a comma.
                        For i = 0 To dX.Length - 2
                            sw.WriteLine("N=" & (i + 1).ToString & ",NP=" & """" & mXCoords(i) & """" & ",X=" & _
                                  Format(dX(i), "0.00").Replace(",", ".") & ",Y=" & _
                                  Format(dY(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                        Next
                        iPointCount = dX.Length - 1
                        If iPointCount >= 0 Then sw.WriteLine("N=" & (iPointCount + 1).ToString & ",NP=" & """" & mXCoords(iPointCount) & """" & ",X=" & _
                                  Format(dX(iPointCount), "0.00").Replace(",", ".") & ",Y=" & _
                                  Format(dY(iPointCount), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")


                        'parcel-parts
                    Next

                End If

            Next
            ' In the second pass, parcels whose actual is False get an NB block with owner names
            ' and boundary points only, and no other parcel fields.
            For Each DRParcel In DRSOwnship
                If DRParcel("actual") = False Then

                    sw.WriteLine("NB,")

                    DROwnships = mData.Tables("ownship").Select("parcel_id=" & DRParcel("id"))

                    For Each DROwnship In DROwnships
                        sw.WriteLine("NM=" & """" & DROwnship("nm") & """" & ",")
                    Next
                    DRSExtent = mData.Tables("point").Select("obj_id=" & DRParcel("id") & " And obj_type=1")
                    iPointCount = 0
                    ReDim dX(-1), dY(-1), mXCoords(-1)

                    For Each DRExtent In DRSExtent
                        DRSPoint = mData.Tables("pkt").Select("id=" & DRExtent("point_id"))
                        For Each DRPoint In DRSPoint
                            ReDim Preserve dX(iPointCount)
                            ReDim Preserve dY(iPointCount)
                            ReDim Preserve mXCoords(iPointCount)
                            dX(iPointCount) = DRPoint("x")
                            dY(iPointCount) = DRPoint("y")
                            mXCoords(iPointCount) = DRPoint("pn")
                            iPointCount = iPointCount + 1
                        Next
                    Next
                    For i = 0 To dX.Length - 2
                        sw.WriteLine("N=" & (i + 1).ToString & ",NP=" & """" & mXCoords(i) & """" & ",X=" & _
                                           Format(dX(i), "0.00").Replace(",", ".") & ",Y=" & _
                                           Format(dY(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                    Next
                    iPointCount = dX.Length - 1
                    If iPointCount >= 0 Then sw.WriteLine("N=" & (iPointCount + 1).ToString & ",NP=" & """" & mXCoords(iPointCount) & """" & ",X=" & _
                                           Format(dX(iPointCount), "0.00").Replace(",", ".") & ",Y=" & _
                                           Format(dY(iPointCount), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")
                End If
            Next

            ' The writer is closed before the stream so that its buffered text reaches the file.
            sw.Close()
            fs.Close()
        Else
            ' This branch is reached only when the parcel table is empty.
            MsgBox("Немає даних для запису", MsgBoxStyle.OKOnly, "Не мудруй...")
        End If
        ' Exit Sub keeps the success path from running into the handler below, which would
        ' rethrow.
        Exit Sub
CloseFile:
        ' fs is still Nothing when the failure happens before the FileStream is created.
        If Not fs Is Nothing Then fs.Close()
        ' Err.GetException turns the On Error state into an exception object that the caller
        ' receives.
        Throw Err.GetException()
    End Sub


#End Region
End Class
