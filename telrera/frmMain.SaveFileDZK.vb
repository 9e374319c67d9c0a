' Writes one text file for each parcel row in mData flagged actual, with a BL block, an SR block,
' one CL block per part and one NB block per neighbour. The BL block holds the settings kept in
' form fields, the area and the boundary points. The SR block holds the owners, the address and
' rights fields, and the boundary again. Points for any object come from joining the point table
' (obj_type 1 for a parcel, 2 for a part) to pkt by id, and decimals are always written with a
' dot. The parcel boundary is kept aside so GetFirstPointForSm can choose where each neighbour's
' point list starts. The neighbour ids are read from iSm after GetSm is called.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads the form fields sMainPathFiles, koatu, iCodePage, sOrgan,
    ''' iKoord, sParametr, iH, sRaiZem and sGolova together with the parcel, point, pkt, ownship and
    ''' part tables.
    ''' </summary>
    Private Sub SaveFileDZK()
        ' A failing statement stops the export: the open file is closed and the error goes on to
        ' the caller, so that a partial file is not reported as written.
        On Error GoTo CloseFile
        ' Set for each parcel from the first PV segment; it decides whether LE and SL are written
        ' and whether the fixed GA line is written.
        Dim boolAboutRight As Boolean = False
        Dim fs As IO.FileStream
        Dim sw As IO.StreamWriter
        Dim i As Integer
        Dim iCount As Integer = 0
        Dim iCountPkt As Integer = 0
        Dim row As DataRow
        Dim rows_sm() As DataRow
        Dim rowsO() As DataRow
        Dim rows_point() As DataRow
        Dim rows_pkt() As DataRow
        Dim rows_part() As DataRow
        Dim s As String
        Dim sSc As String
        Dim rowP As DataRow
        Dim rowO As DataRow
        Dim rowPN As DataRow
        Dim rowPart As DataRow
        Dim ss As String

        Dim doubleX() As Double
        Dim doubleY() As Double
        Dim sC() As String
        Dim iCorrect As Byte
        Dim i3 As Short

        Dim ss3() As String

        Dim ss4() As String

        Dim doubleX1na() As Double
        Dim doubleY1na() As Double
        ' Hold the parcel boundary after the part loop has replaced doubleX and doubleY;
        ' GetFirstPointForSm compares neighbours with them.
        Dim doubleXb(), doubleYb() As Double

        If mData.Tables("parcel").Rows.Count > 0 Then
            rows_sm = mData.Tables("parcel").Select()

            ' Adds the trailing backslash to the field itself, so the file name can be appended
            ' directly and later calls see it already present.
            If sMainPathFiles.Substring(sMainPathFiles.Length - 1, 1) <> "\" Then
                sMainPathFiles &= "\"
            End If

            Dim ii As Integer
            Dim ii2 As Integer
            Dim ii3 As Integer
            Dim iZemNeighb As Integer
            For Each row In rows_sm
                ' Parcels whose actual flag is not True are skipped without any message.
                If row("actual") = True Then
                    ' The name is koatu, then zn padded to two digits (5 becomes "05"), then sc,
                    ' then ".in4"; FileMode.Create overwrites an existing file of that name.
                    fs = New IO.FileStream(sMainPathFiles & koatu & Format(row("zn"), "00") & row("sc") & ".in4", IO.FileMode.Create)
                    ' Code page 866 is used when iCodePage is 1, and 1251 for any other value.
                    If iCodePage = 1 Then
                        sw = New IO.StreamWriter(fs, System.Text.Encoding.GetEncoding(866))
                    Else
                        sw = New IO.StreamWriter(fs, System.Text.Encoding.GetEncoding(1251))
                    End If
                    ' Header line with sOrgan and today's date as day.month.year, each part
                    ' zero-padded, between "#" signs.
                    sw.WriteLine("##" & sOrgan & "#" & Format(Now.Day, "00") & "." & Format(Now.Month, "00") & "." & Format(Now.Year, "0000") & "#")
                    sw.WriteLine("BL,")
                    sw.WriteLine("DS=""" & koatu & """,")
                    sw.WriteLine("SD=""" & Format(row("zn"), "00") & """,")
                    sSc = row("sc")
                    ' An sc shorter than 7 characters makes BC "001"; otherwise BC is the first
                    ' three characters of sc. The SC line further down still writes the unchanged
                    ' sc.
                    If sSc.Length < 7 Then
                        sSc = "0010000"
                    End If
                    sw.WriteLine("BC=""" & sSc.Substring(0, 3) & """,")

                    sw.WriteLine("SZ=""га."",")
                    ' The Latin X in sParametr is swapped for the Cyrillic letter Х before it is
                    ' written.
                    sw.WriteLine("CS=""" & iKoord & "," & sParametr.Replace("X", "Х") & """,")
                    sw.WriteLine("HS=""" & iH & """,")
                    sw.WriteLine("ZM=""" & sRaiZem & """,")
                    sw.WriteLine("GL=""" & sGolova & """,")

                    ' The area is divided by 10000 and written with four decimals, and Replace
                    ' turns a culture's decimal comma into a dot, so 12345 becomes AB=1.2345. AS
                    ' and AL use the same conversion.
                    sw.WriteLine("AB=" & Format(row("area") / 10000, "0.0000").Replace(",", ".") & ",")

                    sw.WriteLine("PB=100.1,")
                    sw.WriteLine("MB=0.0000,")

                    ' Each point row linked to the parcel is resolved to its pkt rows by id, in
                    ' the order Select returns them, so a pkt id present twice adds two points.
                    rows_point = mData.Tables("point").Select("obj_id=" & row("id") & " And obj_type=1")
                    iCountPkt = 0
                    ' Empty arrays make Length 0, so a parcel without points writes no point
                    ' lines.
                    ReDim doubleX(-1), doubleY(-1), sC(-1)

                    For Each rowP In rows_point
                        rows_pkt = mData.Tables("pkt").Select("id=" & rowP("point_id"))
                        For Each rowPN In rows_pkt
                            ReDim Preserve doubleX(iCountPkt)
                            ReDim Preserve doubleY(iCountPkt)
                            ReDim Preserve sC(iCountPkt)
                            doubleX(iCountPkt) = rowPN("x")
                            doubleY(iCountPkt) = rowPN("y")
                            sC(iCountPkt) = rowPN("pn")
                            iCountPkt += 1
                        Next
                    Next

                    ' Every point line but the last ends with a comma, and the last one is written
                    ' separately without it. With three points, N=1 and N=2 end in "," and N=3
                    ' does not. With none, iCountPkt becomes -1 and nothing is written.
                    For i = 0 To doubleX.Length - 2
                        sw.WriteLine("N=" & (i + 1).ToString & ",NP=" & """" & sC(i) & """" & ",X=" & Format(doubleX(i), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                    Next
                    iCountPkt = doubleX.Length - 1
                    If iCountPkt >= 0 Then sw.WriteLine("N=" & (iCountPkt + 1).ToString & ",NP=" & """" & sC(iCountPkt) & """" & ",X=" & Format(doubleX(iCountPkt), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY(iCountPkt), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")

                    iCount += 1
                    sw.WriteLine("SR,")
                    sw.WriteLine("SC=""" & row("sc") & """" & ",")


                    ' The owner rows are kept in rowsO and walked again below for PP, KF, KU and
                    ' AU.
                    rowsO = mData.Tables("ownship").Select("parcel_id=" & row("id"))
                    s = "" : ss = ""
                    For Each rowO In rowsO
                        sw.WriteLine("NM=""" & rowO("nm") & """" & ",")
                        s = rowO("nm")
                    Next

                    ' s holds the name of the last owner row, empty without owners. If the name
                    ' contains "|", VP lists one equal share per part, rounded to whole percent, so
                    ' three parts give "33%|33%|33%".
                    ss3 = s.Split("|")
                    iCorrect = ss3.Length
                    If iCorrect > 1 Then
                        s = ""
                        For i3 = 1 To iCorrect
                            s &= Format(100 / iCorrect, "00") & "%|"
                        Next
                        s = s.Substring(0, s.Length - 1)
                        sw.WriteLine("VP=""" & s & """" & ",")
                    End If
                    ' The address is split on commas and padded to six elements. Missing or empty
                    ' elements become "-", because VB string equality treats Nothing and "" alike.
                    ' Elements 0, 1, 2 and 4 are written, so "a,b,c,d,e" gives "a,b,c,e" and "a"
                    ' gives "a,-,-,-".
                    s = row("ad")
                    ss3 = s.Split(",")

                    ReDim Preserve ss3(5)

                    For i = 0 To ss3.Length - 1
                        If ss3(i) = Nothing Then
                            ss3(i) = "-"
                        End If
                    Next

                    s = ss3(0) & "," & ss3(1) & "," & ss3(2) & "," & ss3(4)
                    sw.WriteLine("AD=""" & s & """" & ",")
                    ' Only the first comma segment of pf is written, or "-" when it is empty;
                    ' Split always returns at least one element, so no padding is needed.
                    s = row("pf")
                    ss3 = s.Split(",")

                    For i = 0 To ss3.Length - 1
                        If ss3(i) = Nothing Then
                            ss3(i) = "-"
                        End If
                    Next
                    sw.WriteLine("PF=""" & ss3(0) & """" & ",")

                    sw.WriteLine("AS=" & Format(row("area") / 10000, "0.0000").Replace(",", ".") & ",")

                    sw.WriteLine("PS=0.00,")

                    sw.WriteLine("MS=0.0000,")

                    ' CM and TX both take the tx column.
                    sw.WriteLine("CM=""" & row("tx") & """" & ",")
                    sw.WriteLine("TX=""" & row("tx") & """" & ",")
                    sw.WriteLine("KZ=""" & row("kz") & """" & ",")

                    ' Like PF, only the first segment of cv is written.
                    s = row("cv")
                    ss4 = s.Split(",")
                    For i = 0 To ss4.Length - 1
                        If ss4(i) = Nothing Then
                            ss4(i) = "-"
                        End If
                    Next
                    sw.WriteLine("CV=""" & ss4(0) & """" & ",")
                    sw.WriteLine("FL=""" & row("fl") & """" & ",")

                    ' pz is padded to five elements with "-" in the gaps, slashes in element 1
                    ' become dots, and the first four elements are written, so "A,1/2" gives
                    ' "A,1.2,-,-". TD and TM below follow the same rule.
                    s = row("pz")
                    ss4 = s.Split(",")
                    ReDim Preserve ss4(4)
                    For i = 0 To ss4.Length - 1
                        If ss4(i) = Nothing Then
                            ss4(i) = "-"
                        End If
                    Next

                    ss4(1) = ss4(1).Replace("/", ".")
                    ss4(1) = ss4(1).Replace("\", ".")

                    s = ss4(0) & "," & ss4(1) & "," & ss4(2) & "," & ss4(3)
                    sw.WriteLine("PZ=""" & s & """" & ",")

                    sw.WriteLine("EV=""" & row("ev") & """" & ",")

                    s = row("td")
                    ss4 = s.Split(",")
                    ReDim Preserve ss4(4)
                    For i = 0 To ss4.Length - 1
                        If ss4(i) = Nothing Then
                            ss4(i) = "-"
                        End If
                    Next

                    ss4(1) = ss4(1).Replace("/", ".")
                    ss4(1) = ss4(1).Replace("\", ".")
                    s = ss4(0) & "," & ss4(1) & "," & ss4(2) & "," & ss4(3)
                    sw.WriteLine("TD=""" & s & """" & ",")
                    sw.WriteLine("PV=""" & row("pv") & """" & ",")

                    ' The first pv segment is trimmed, upper-cased and compared with the Cyrillic
                    ' "ОР"; a match writes LE and SL now and suppresses GA later.
                    s = row("pv")
                    ss4 = s.Split(",")
                    If ss4(0).Trim.ToUpper.ToString = "ОР" Then
                        boolAboutRight = True
                    Else
                        boolAboutRight = False
                    End If

                    If boolAboutRight = True Then
                        sw.WriteLine("LE=""" & row("le") & """" & ",")
                        sw.WriteLine("SL=""" & row("sl") & """" & ",")
                    End If

                    s = row("tm")
                    ss4 = s.Split(",")
                    ReDim Preserve ss4(4)
                    For i = 0 To ss4.Length - 1
                        If ss4(i) = Nothing Then
                            ss4(i) = "-"
                        End If
                    Next
                    ss4(1) = ss4(1).Replace("/", ".")
                    ss4(1) = ss4(1).Replace("\", ".")
                    s = ss4(0) & "," & ss4(1) & "," & ss4(2) & "," & ss4(3)
                    sw.WriteLine("TM=""" & s & """" & ",")

                    ' For each owner, a first "|" segment of tv equal to "Ф" writes PP and KF, and
                    ' any other value writes kf under KU; AU is written for every owner. A tv
                    ' without "|" is compared whole.
                    For Each rowO In rowsO

                        s = rowO("tv")
                        Dim sssss() As String = s.Split("|")
                        If sssss(0) = "Ф" Then

                            sw.WriteLine("PP=""" & rowO("pp") & """" & ",")
                            sw.WriteLine("KF=""" & rowO("kf") & """" & ",")
                            ss = rowO("kf")
                        Else
                            sw.WriteLine("KU=""" & rowO("kf") & """" & ",")
                            ss = rowO("kf")
                        End If
                        sw.WriteLine("AU=""" & rowO("au") & """" & ",")
                    Next
                    ' ss keeps kf of the last owner row (empty without owners), and its first "|"
                    ' segment replaces element 5 in both LM and LS.
                    ss3 = ss.Split("|")
                    ss = ss3(0)

                    ' lm is padded to eight elements, and slashes in element 3 become dots.
                    ' Element 5 is replaced by ss and element 7 is dropped, so "a,b,c,1/2,d,e,f,g"
                    ' with ss "K" gives "a,b,c,1.2,d,K,f".
                    s = row("lm")
                    ss4 = s.Split(",")
                    ReDim Preserve ss4(7)
                    For i = 0 To ss4.Length - 1
                        If ss4(i) = Nothing Then
                            ss4(i) = "-"
                        End If
                    Next

                    ss4(3) = ss4(3).Replace("/", ".")
                    ss4(3) = ss4(3).Replace("\", ".")
                    s = ss4(0) & "," & ss4(1) & "," & ss4(2) & "," & ss4(3) & "," & ss4(4) & "," & ss & "," & ss4(6)
                    sw.WriteLine("LM=""" & s & """" & ",")
                    ' ls is padded to seven elements; its element 5 is replaced by ss and element
                    ' 6 is dropped.
                    s = row("ls")
                    ss4 = s.Split(",")
                    ReDim Preserve ss4(6)
                    For i = 0 To ss4.Length - 1
                        If ss4(i) = Nothing Then
                            ss4(i) = "-"
                        End If
                    Next

                    ss4(3) = ss4(3).Replace("/", ".")
                    ss4(3) = ss4(3).Replace("\", ".")
                    s = ss4(0) & "," & ss4(1) & "," & ss4(2) & "," & ss4(3) & "," & ss4(4) & "," & ss
                    sw.WriteLine("LS=""" & s & """" & ",")


                    sw.WriteLine("MP=""" & "0" & """" & ",")

                    ' GA is written only for parcels whose PV did not start with "ОР".
                    If boolAboutRight = False Then
                        sw.WriteLine("GA=""" & "В,-,-,-,-" & """" & ",")
                    End If

                    ' The boundary is gathered and written again under the same rules as in the BL
                    ' block, closing the SR block's point list.
                    rows_point = mData.Tables("point").Select("obj_id=" & row("id") & " And obj_type=1")
                    iCountPkt = 0
                    ReDim doubleX(-1), doubleY(-1), sC(-1)
                    For Each rowP In rows_point
                        rows_pkt = mData.Tables("pkt").Select("id=" & rowP("point_id"))
                        For Each rowPN In rows_pkt
                            ReDim Preserve doubleX(iCountPkt)
                            ReDim Preserve doubleY(iCountPkt)
                            ReDim Preserve sC(iCountPkt)
                            doubleX(iCountPkt) = rowPN("x")
                            doubleY(iCountPkt) = rowPN("y")
                            sC(iCountPkt) = rowPN("pn")
                            iCountPkt += 1
                        Next
                    Next

                    For i = 0 To doubleX.Length - 2
                        sw.WriteLine("N=" & (i + 1).ToString & ",NP=" & """" & sC(i) & """" & ",X=" & Format(doubleX(i), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                    Next
                    iCountPkt = doubleX.Length - 1
                    If iCountPkt >= 0 Then sw.WriteLine("N=" & (iCountPkt + 1).ToString & ",NP=" & """" & sC(iCountPkt) & """" & ",X=" & Format(doubleX(iCountPkt), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY(iCountPkt), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")

                    ' The parts below reuse doubleX and doubleY, so the neighbours are matched
                    ' against this copy of the parcel boundary.
                    doubleXb = doubleX : doubleYb = doubleY
                    ' ReDim without Preserve below allocates new arrays, so the references saved
                    ' in doubleXb and doubleYb keep the parcel boundary. Each part row gets a CL
                    ' block, numbered by CI from 1 in Select order.
                    rows_part = mData.Tables("part").Select("parcel_id=" & row("id"))
                    iZemNeighb = 0
                    For Each rowPart In rows_part
                        iZemNeighb += 1
                        sw.WriteLine("CL,")
                        sw.WriteLine("CI=" & CStr(iZemNeighb) & ",")
                        sw.WriteLine("LC=""" & "-:-" & """" & ",")

                        ' Empty cn segments become "5". CN is Val of the trimmed first segment, so
                        ' "12abc" gives 12, an empty cn gives 5, and a non-numeric value gives 0.
                        s = rowPart("cn")
                        ss4 = s.Split(",")
                        For i = 0 To ss4.Length - 1
                            If ss4(i) = Nothing Then
                                ss4(i) = "5"
                            End If
                        Next

                        ss4(0) = ss4(0).Trim

                        sw.WriteLine("CN=""" & Val(ss4(0)) & """" & ",")
                        sw.WriteLine("AL=" & Format(rowPart("area") / 10000, "0.0000").Replace(",", ".") & ",")
                        sw.WriteLine("PL=0.00,")
                        sw.WriteLine("ML=0.0000,")



                        ' Part points use obj_type=2 with the part id.
                        rows_point = mData.Tables("point").Select("obj_id=" & rowPart("id") & " And obj_type=2")
                        iCountPkt = 0
                        ' The arrays are emptied before each part, so a part without points
                        ' gets no point lines.
                        ReDim doubleX(-1), doubleY(-1), sC(-1)
                        For Each rowP In rows_point
                            rows_pkt = mData.Tables("pkt").Select("id=" & rowP("point_id"))
                            For Each rowPN In rows_pkt
                                ReDim Preserve doubleX(iCountPkt)
                                ReDim Preserve doubleY(iCountPkt)
                                ReDim Preserve sC(iCountPkt)
                                doubleX(iCountPkt) = rowPN("x")
                                doubleY(iCountPkt) = rowPN("y")
                                sC(iCountPkt) = rowPN("pn")
                                iCountPkt += 1
                            Next
                        Next

                        For i = 0 To doubleX.Length - 2
                            sw.WriteLine("N=" & (i + 1).ToString & ",NP=" & """" & sC(i) & """" & ",X=" & Format(doubleX(i), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY(i), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                        Next
                        iCountPkt = doubleX.Length - 1
                        If iCountPkt >= 0 Then sw.WriteLine("N=" & (iCountPkt + 1).ToString & ",NP=" & """" & sC(iCountPkt) & """" & ",X=" & Format(doubleX(iCountPkt), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY(iCountPkt), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")

                    Next

                    ' Each element of iSm except the last gets an NB block; the loop runs to
                    ' Length-2.
                    GetSm(row("id"))

                    For iZemNeighb = 0 To iSm.Length - 2
                        sw.WriteLine("NB,")

                        ' A neighbour block lists only that parcel's owner names before its
                        ' points.
                        rowsO = mData.Tables("ownship").Select("parcel_id=" & CStr(iSm(iZemNeighb)))
                        For Each rowO In rowsO
                            sw.WriteLine("NM=""" & rowO("nm") & """" & ",")
                        Next

                        ' The neighbour's boundary points go into doubleX1na, doubleY1na and sC,
                        ' with the index restarting at 0 and ReDim Preserve growing the arrays as
                        ' needed.
                        rows_point = mData.Tables("point").Select("obj_id=" & CStr(iSm(iZemNeighb)) & " And obj_type=1")
                        iCountPkt = 0
                        For Each rowP In rows_point
                            rows_pkt = mData.Tables("pkt").Select("id=" & rowP("point_id"))
                            For Each rowPN In rows_pkt
                                ReDim Preserve doubleX1na(iCountPkt)
                                ReDim Preserve doubleY1na(iCountPkt)
                                ReDim Preserve sC(iCountPkt)
                                doubleX1na(iCountPkt) = rowPN("x")
                                doubleY1na(iCountPkt) = rowPN("y")
                                sC(iCountPkt) = rowPN("pn")
                                iCountPkt += 1
                            Next
                        Next

                        ' GetFirstPointForSm gets the saved parcel boundary and the neighbour
                        ' points and returns the index of the neighbour point to list first; 0
                        ' keeps the stored order.
                        ii = GetFirstPointForSm(doubleXb, doubleYb, doubleX1na, doubleY1na)
                        i = 0
                        If ii = 0 Then
                            For ii2 = 0 To doubleX1na.Length - 2
                                i += 1
                                sw.WriteLine("N=" & i.ToString & ",NP=" & """" & sC(ii2) & """" & ",X=" & Format(doubleX1na(ii2), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY1na(ii2), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                            Next

                            i += 1
                            iCountPkt = doubleX1na.Length - 1
                            sw.WriteLine("N=" & i.ToString & ",NP=" & """" & sC(iCountPkt) & """" & ",X=" & Format(doubleX1na(iCountPkt), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY1na(iCountPkt), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")

                        Else
                            ' The list is rotated to start at ii, and the point just before it is
                            ' written last without a comma. With five points and ii = 2, indices
                            ' 2, 3, 4 and 0 are written with commas and index 1 is written last,
                            ' numbered N=1 to N=5.
                            For ii3 = ii To doubleX1na.Length - 1
                                i += 1
                                sw.WriteLine("N=" & i.ToString & ",NP=" & """" & sC(ii3) & """" & ",X=" & Format(doubleX1na(ii3), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY1na(ii3), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                            Next
                            For ii2 = 0 To ii - 2
                                i += 1
                                sw.WriteLine("N=" & i.ToString & ",NP=" & """" & sC(ii2) & """" & ",X=" & Format(doubleX1na(ii2), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY1na(ii2), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00,")
                            Next

                            i += 1
                            iCountPkt = ii - 1
                            If iCountPkt < 0 Then iCountPkt = 0
                            sw.WriteLine("N=" & i.ToString & ",NP=" & """" & sC(iCountPkt) & """" & ",X=" & Format(doubleX1na(iCountPkt), "0.00").Replace(",", ".") & ",Y=" & Format(doubleY1na(iCountPkt), "0.00").Replace(",", ".") & ",MX=0.00,MY=0.00")

                        End If

                    Next

                    ' Closing the writer flushes its buffered text to the file before the next
                    ' parcel opens a new stream.
                    sw.Close()
                    fs.Close()
                End If
            Next
        Else
            ' No parcel rows means no file is written; only a message box is shown.
            MsgBox("Немає даних для запису", MsgBoxStyle.OkOnly, "Не мудруй...")

        End If
        ' Keeps the normal path out of the error handler below.
        Exit Sub
CloseFile:
        ' fs is still Nothing if the error came before the first file was opened, hence the check.
        If Not fs Is Nothing Then fs.Close()
        Throw Err.GetException()
    End Sub
End Class
