' Imports a land-cadastre exchange text file into a DataSet, lets the user edit single keys of
' parcels, owners and land-use parts through dialogs, checks the parcels against the exchange
' rules, and keeps program settings in the registry. GetFileAttr reads the file in three passes:
' one picks a read mode from the first SR line, one collects unique survey points into "pkt", and
' one builds the "parcel", "orenda", "ownship", "part" and "point" rows; it then derives areas,
' LE, SL, FL, DN and addresses. EditInfo sends a key to a dialog or a DZK editor and reads the
' result from the shared NewValue, which SetNewValueForParcel and SetNewValueForOwner write back
' and then reset to "". ChekParcel runs grouped checks and records each failure through AddToError
' in the "terr" table. The public fields below are shared state that the forms and these routines
' read and set between calls.
Imports System.IO

Module mdlMain
    ''' <summary>
    ''' Classifier helper: FillCmbCls fills a dialog's list for a key, preselecting a code, and
    ''' ChekKeyValue returns an empty or blank string when a code is not in the classifier, which
    ''' the checks in ChekParcel treat as an error.
    ''' </summary>
    Public kls As New in4lib.MyLib
    ''' <summary>
    ''' Editor object for structured keys: each EditXX call shows an editor for the current value,
    ''' and the result is then read from the matching property (TM, PZ, AD, LS and so on) into
    ''' NewValue.
    ''' </summary>
    Public DZK As New DopInfoLib.DopInfo

    Public Changes As Change
    ''' <summary>
    ''' NewValue is the hand-off between dialogs and the write-back routines: consumers act only
    ''' when its length is above zero and clear it afterwards, so a dialog that leaves it empty
    ''' changes nothing. koatu receives the text of the file's DS line.
    ''' </summary>
    Public NewValue, koatu As String
    Public tmpValue As String
    Public fOpenBool As Byte
    Public iCountryCode As Integer
    ''' <summary>
    ''' When 1 the exchange file is decoded as code page 866; any other value decodes it as code
    ''' page 1251.
    ''' </summary>
    Public iCodePage As Byte
    ''' <summary>
    ''' Set by GetRegValue and ChekCode: 1 when the stored SN equals the full-version code for drive
    ''' C:, 2 when it equals the trial code or the key was just created, 0 otherwise.
    ''' </summary>
    Public iProgramm As Byte
    Public iChekCount As Integer
    Public mainKey As String
    Public mainId As Integer
    Public mainVal As String
    Public parcelId As Integer
    Public myComment As String
    ''' <summary>
    ''' When 1, EditInfo edits "pz", "lm" and "pp" through this program's own forms; any other value
    ''' sends them to the DZK editors.
    ''' </summary>
    Public CurrentButton As Byte
    ''' <summary>
    ''' Filled from the SD line; parcels created by SR or SC store Val(sZone) in "zn", so only an SD
    ''' line that comes before them in the file takes effect.
    ''' </summary>
    Public sZone As String
    ''' <summary>
    ''' Set from the third "#"-separated field of the "##" header line, and replaced by the third
    ''' comma field whenever a "td" value is written back.
    ''' </summary>
    Public sOrgan As String

    Public sRaiZem As String
    Public sGolova As String
    ''' <summary>
    ''' Number of parcels whose "fl" is "1", counted at the start of every ChekParcel run.
    ''' </summary>
    Public DilForChek As Integer
    Public sMainPathFiles As String
    Public iSm() As Integer
    Public iMyKode As Boolean
    ''' <summary>
    ''' When True and the file is read in mode 1, GetFileAttr rewrites every owner and parcel
    ''' address into fixed comma-field layouts.
    ''' </summary>
    Public bGetAdr As Boolean
    Public sGraph As Integer
    ''' <summary>
    ''' Selects which list follows an edit: when True a changed "sc" renames the parcel entry in the
    ''' second list; when False a changed owner name renames the entry there.
    ''' </summary>
    Public iView As Boolean
    Public servKey As String
    Public sBuffer() As myBuffer
    Public HowSave As Boolean
    ''' <summary>
    ''' iKoord and sParametr come from the CS line, defaulting to 2 and "-" when a field is empty.
    ''' </summary>
    Public iKoord As Byte
    Public sParametr As String
    ''' <summary>
    ''' Numeric value of the HS line.
    ''' </summary>
    Public iH As Byte
    Public mChange As Boolean

    ''' <summary>
    ''' Loads one exchange file into BD and shows progress on frmM.prBar. Each line starts with a
    ''' two-character key; lines are handled in file order, and the current parcel, owner, part and
    ''' lease rows are held in locals, so every key applies to the most recently opened block.
    ''' iFilter is decided from the file itself before the main pass: 1 means SR opens a parcel, 2
    ''' means SC opens it and SR only resets state.
    ''' </summary>
    Sub GetFileAttr(ByVal BD As DataSet, ByVal sFilePath As String, ByVal frmM As frmMain, ByVal iFilter As Byte)
        ' parId, ownId and partId hold the ids of the current parcel, owner and part rows; 0 means
        ' none is open yet, which triggers the placeholder rows created further down.
        Dim parId, ownId As Integer ' - иды таблиц
        Dim iRead As Byte
        Dim partId As Integer

        Dim nP As Integer
        Dim strLine() As String
        Dim arrK() As String
        Dim parcelRow, ownerRow, orendaRow, partRows, pointRows As DataRow
        Dim sDate, sOwnName As String
        Dim arr() As String
        Dim tStr As String
        ' Any failing statement is skipped and the next one runs: a line shorter than two
        ' characters makes Substring throw so that line is passed over, and a key that arrives
        ' before any parcel exists leaves parcelRow as Nothing, so its assignment is dropped.
        On Error Resume Next

        ' The file is opened read-only and allows other readers; it is read whole and closed
        ' before any parsing starts.
        Dim FileStream As New FileStream(sFilePath, _
                    FileMode.Open, FileAccess.Read, FileShare.Read)

        Dim InputFile As StreamReader
        If iCodePage = 1 Then
            InputFile = New StreamReader(FileStream, System.Text.Encoding.GetEncoding(866))
        Else
            InputFile = New StreamReader(FileStream, System.Text.Encoding.GetEncoding(1251))
        End If

        Dim tstr1 As String = InputFile.ReadToEnd
        Dim nn As Integer
        Dim i As Short
        Dim tVal As String
        InputFile.Close()
        FileStream.Close()
        '-----------------------
        strLine = tstr1.Split(vbLf)
        Dim MySR As Boolean = False
        ' First pass: only the first SR line matters. If its trimmed length exceeds 3 (the line
        ' carries a value) mode 1 is chosen, otherwise mode 2, and the loop ends. With no SR line
        ' the caller's iFilter stays in force; since it is passed ByVal, the choice only affects
        ' this call.
        For nn = 0 To strLine.Length - 2
            Select Case strLine(nn).Substring(0, 2)
                Case "SR"
                    If strLine(nn).Trim.Length > 3 Then
                        iFilter = 1 'печать + колонки
                    Else
                        iFilter = 2 'колонки
                    End If
                    Exit For
            End Select
        Next
        With frmM
            .prBar.StartColor = Drawing.Color.LightYellow
            .prBar.EndColor = Drawing.Color.LightBlue
            .prBar.Maximum = strLine.Length - 1
            .prBar.Minimum = 0
            .prBar.Visible = True
            ' Second pass, before any parcel is built: every N= point is added to "pkt" unless a
            ' row with the same X and Y already exists, so a corner shared by neighbouring parcels
            ' is stored once and keeps the name of its first occurrence. The third pass depends on
            ' this, since it looks up each point's pkt id with ChekForPoints.
            For nn = 0 To strLine.Length - 2
                .prBar.myValue = nn
                Select Case strLine(nn).Substring(0, 2)
                    Case "N="
                        If ChekForPoints(BD, Val(GetPoints(strLine(nn), PointsSpliter.PointX)), _
                            Val(GetPoints(strLine(nn), PointsSpliter.PointY))) = 0 Then
                            AddPikets(BD, GetPoints(strLine(nn), PointsSpliter.PointName), _
                            Val(GetPoints(strLine(nn), PointsSpliter.PointX)), _
                            Val(GetPoints(strLine(nn), PointsSpliter.PointY)))
                        End If
                End Select
            Next
            .prBar.myValue = .prBar.Maximum
            .prBar.StartColor = Drawing.Color.LightSteelBlue
            .prBar.EndColor = Drawing.Color.Blue
            For nn = 0 To strLine.Length - 2
                .prBar.myValue = nn
                ' Third pass: builds the rows. Header keys fill module fields, SR, SC, NB and NM
                ' open parcels, owner keys open or extend owner rows, CN opens a part, and N=
                ' lines attach points to the open parcel or part.
                Select Case strLine(nn).Substring(0, 2)
                    Case "##"
                        ' Example: "##A#B" splits into "", "", "A", "B"; the length is not 5, so
                        ' the array is grown to six slots and arrK(2) = "A" becomes sOrgan. A
                        ' missing third field leaves Nothing there, which compares equal to
                        ' vbNullString and yields "".
                        arrK = strLine(nn).ToString.Split("#")
                        If arrK.Length <> 5 Then ReDim Preserve arrK(5)

                        If arrK(2) = vbNullString Then
                            sOrgan = ""
                        Else
                            sOrgan = arrK(2)
                        End If
                    Case "DS"
                        koatu = GetStrings(strLine(nn).ToString)
                    Case "SD"
                        sZone = GetStrings(strLine(nn).ToString)
                    Case "ZM"
                        sRaiZem = GetStrings(strLine(nn).ToString)
                    Case "GL"
                        sGolova = GetStrings(strLine(nn).ToString)
                    Case "CS"
                        ' Example: a value "3,abc" gives iKoord 3 and sParametr "abc"; ReDim
                        ' Preserve guarantees index 1 exists when the value has no comma, so "3"
                        ' alone gives sParametr "-".
                        arrK = GetStrings(strLine(nn).ToString).Split(",")
                        ReDim Preserve arrK(2)
                        If arrK(0) = vbNullString Then arrK(0) = "2"
                        If arrK(1) = vbNullString Then arrK(1) = "-"
                        iKoord = Val(arrK(0))
                        sParametr = arrK(1)
                    Case "HS"
                        iH = Val(GetStrings(strLine(nn).ToString))
                    Case "SR"
                        ' Resetting MySR makes the next NO, AO, KO or PO line open a new lease row
                        ' for this parcel. In mode 2 parId becomes 0, so no parcel exists until an
                        ' SC or NM line creates one.
                        MySR = False
                        If iFilter = 1 Then
                            nP = 0
                            parcelRow = BD.Tables("parcel").NewRow
                            parcelRow("sc") = GetStrings(strLine(nn).ToString)
                            parcelRow("actual") = False
                            parcelRow("fl") = "0"
                            parcelRow("zn") = Val(sZone)
                            BD.Tables("parcel").Rows.Add(parcelRow)
                            ' The row's id is read back after Rows.Add and becomes the parent id
                            ' for the owners, parts and points that follow.
                            parId = parcelRow("id")
                            ' curr_id concatenates day, month, year, hour, minute and second
                            ' without zero padding, then "_" and the parcel id; day 5 contributes
                            ' "5", not "05", so the length varies. An ID line later in the block
                            ' replaces it.
                            parcelRow("curr_id") = CStr(Now.Day) & CStr(Now.Month) & CStr(Now.Year) _
                            & CStr(Now.Hour) & CStr(Now.Minute) & CStr(Now.Second) & "_" & parId.ToString
                            iRead = 1
                        Else 'только колонки
                            parId = 0
                            iRead = 1
                        End If
                    Case "SC"
                        ' In mode 2 SC is the parcel opener and mirrors the SR branch of mode 1;
                        ' in mode 1 it only resets MySR.
                        MySR = False
                        If iFilter = 2 Then
                            nP = 0
                            parcelRow = BD.Tables("parcel").NewRow
                            parcelRow("sc") = GetStrings(strLine(nn).ToString)
                            parcelRow("actual") = False
                            parcelRow("fl") = "0"
                            parcelRow("zn") = Val(sZone)
                            BD.Tables("parcel").Rows.Add(parcelRow)
                            parId = parcelRow("id")
                            parcelRow("curr_id") = CStr(Now.Day) & CStr(Now.Month) & CStr(Now.Year) _
                            & CStr(Now.Hour) & CStr(Now.Minute) & CStr(Now.Second) & "_" & parId.ToString
                            iRead = 1
                        End If
                    Case "NB"
                        ' NB opens an extra parcel with code "0000" and curr_id "NULL", no zone,
                        ' and clears ownId so the next owner key starts a new owner row for it;
                        ' MySR is not reset, so lease keys keep filling the previous lease row.
                        nP = 0
                        'еще один блок земель
                        parcelRow = BD.Tables("parcel").NewRow
                        parcelRow("sc") = "0000"
                        parcelRow("actual") = False
                        parcelRow("fl") = "0"
                        parcelRow("curr_id") = "NULL"
                        BD.Tables("parcel").Rows.Add(parcelRow)
                        parId = parcelRow("id")
                        iRead = 1 'чтение из колонок
                        ownId = 0
                    Case "PF"
                        ' Parcel keys from here to KK overwrite a column of the most recently
                        ' opened parcel; a repeated key keeps only its last value.
                        parcelRow("pf") = GetStrings(strLine(nn).ToString)
                    Case "PV"
                        parcelRow("pv") = GetStrings(strLine(nn).ToString)
                    Case "AD"
                        parcelRow("ad") = GetStrings(strLine(nn).ToString)
                    ' DA is stored in the same "ad" column as AD, and CM below in the same "tx"
                    ' column as TX, so whichever comes later wins.
                    Case "DA"
                        parcelRow("ad") = GetStrings(strLine(nn).ToString)
                    Case "TX"
                        parcelRow("tx") = GetStrings(strLine(nn).ToString)
                    Case "CM"
                        parcelRow("tx") = GetStrings(strLine(nn).ToString)
                    Case "KZ"
                        parcelRow("kz") = Val(GetStrings(strLine(nn).ToString))
                    Case "CV"
                        parcelRow("cv") = GetStrings(strLine(nn).ToString)
                    Case "LS"
                        parcelRow("ls") = GetStrings(strLine(nn).ToString)
                    Case "EV"
                        parcelRow("ev") = GetStrings(strLine(nn).ToString)
                    Case "LE"
                        parcelRow("le") = GetStrings(strLine(nn).ToString)
                    Case "SL"
                        parcelRow("sl") = GetStrings(strLine(nn).ToString)
                    Case "LM"
                        parcelRow("lm") = GetStrings(strLine(nn).ToString)
                    Case "CP"
                        parcelRow("cp") = GetStrings(strLine(nn).ToString)
                    Case "PZ"
                        ' Dots become slashes, so a dd.mm.yyyy date inside the value becomes
                        ' dd/mm/yyyy.
                        parcelRow("pz") = GetStrings(strLine(nn).ToString).Replace(".", "/")
                    Case "TD"
                        parcelRow("td") = GetStrings(strLine(nn).ToString)
                    Case "TM"
                        parcelRow("tm") = GetStrings(strLine(nn).ToString)
                    Case "KK"
                        parcelRow("kk") = GetStrings(strLine(nn).ToString)
                    Case "FL"
                        ' tStr is the value without dashes and trimmed, used only to set "actual";
                        ' "fl" stores the value as read. Example: "1-" gives tStr "1", actual in
                        ' both modes; "2" is actual in mode 2 (anything but "0") but not in mode 1
                        ' (only "1").
                        tStr = GetStrings(strLine(nn).ToString).Replace("-", "").Trim 'получить значение ключа
                        parcelRow("fl") = GetStrings(strLine(nn).ToString)
                        If iFilter = 2 Then 'iFilter получена на стадии предварительного анализа файла обмена
                            If tStr <> "0" Then
                                parcelRow("actual") = True
                            Else
                                parcelRow("actual") = False
                            End If
                        Else
                            If tStr = "1" Then 'следует ли читать весь блок?
                                parcelRow("actual") = True
                            Else
                                parcelRow("actual") = False
                            End If
                        End If
                    ' NO, AO, KO and PO share one lease row per parcel block. Whichever of them
                    ' comes first creates it and adds it to the orenda table.
                    Case "NO"
                        If MySR = False Then
                            orendaRow = BD.Tables("orenda").NewRow
                            BD.Tables("orenda").Rows.Add(orendaRow)
                            MySR = True
                        End If
                        orendaRow("nm") = GetStrings(strLine(nn).ToString)
                        orendaRow("parcel_id") = parcelRow("id")
                    Case "AO"
                        If MySR = False Then
                            orendaRow = BD.Tables("orenda").NewRow
                            BD.Tables("orenda").Rows.Add(orendaRow)
                            MySR = True
                        End If
                        orendaRow("au") = GetStrings(strLine(nn).ToString)
                        orendaRow("parcel_id") = parcelRow("id")
                    Case "ID"
                        ' A file-supplied ID replaces the generated curr_id of the current parcel.
                        parcelRow("curr_id") = GetStrings(strLine(nn).ToString)
                    Case "KO"
                        If MySR = False Then
                            orendaRow = BD.Tables("orenda").NewRow
                            BD.Tables("orenda").Rows.Add(orendaRow)
                            MySR = True
                        End If
                        orendaRow("kf") = GetStrings(strLine(nn).ToString)
                        orendaRow("parcel_id") = parcelRow("id")
                    Case "PO"
                        If MySR = False Then
                            orendaRow = BD.Tables("orenda").NewRow
                            BD.Tables("orenda").Rows.Add(orendaRow)
                            MySR = True
                        End If
                        orendaRow("pp") = GetStrings(strLine(nn).ToString)
                        orendaRow("parcel_id") = parcelRow("id")
                    '=========================Владельцы
                    Case "NM"
                        ' An owner line in mode 2 with no open parcel creates a placeholder parcel
                        ' coded "Incognito" with zone 0, so the owner still has a parent.
                        If parId = 0 Then 'читаем из колонок
                            nP = 0
                            parcelRow = BD.Tables("parcel").NewRow
                            parcelRow("sc") = "Incognito"
                            parcelRow("actual") = False
                            parcelRow("fl") = "0"
                            parcelRow("zn") = 0
                            BD.Tables("parcel").Rows.Add(parcelRow)
                            parId = parcelRow("id")
                            iRead = 1
                        End If
                        ' Every NM starts a new owner row; the owner keys that follow attach to it
                        ' through ownId until another NM or NB.
                        ownerRow = BD.Tables("ownship").NewRow
                        ownerRow("nm") = GetStrings(strLine(nn).ToString)
                        ownerRow("parcel_id") = parId
                        BD.Tables("ownship").Rows.Add(ownerRow)
                        ownId = ownerRow("id")
                    Case "AU"
                        ' If an AU line comes before any NM in the block, an owner row is created
                        ' with the AU text as its name; the same pattern opens an owner for every
                        ' owner key below.
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("au") = GetStrings(strLine(nn).ToString)

                    Case "UA"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("au") = GetStrings(strLine(nn).ToString)

                    Case "KF"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("kf") = GetStrings(strLine(nn).ToString)
                        tStr = GetStrings(strLine(nn).ToString)
                        arrK = tStr.Split("|") 'Массив Идетификаторов
                        tStr = ""
                        ' In mode 2 the owner type is derived from the identifiers: one "Ф" per
                        ' "|"-separated part, so "1111111111|2222222222" gives "Ф|Ф". A later TV
                        ' line overwrites it.
                        If iFilter = 2 Then
                            For Each sOwnName In arrK
                                tStr = tStr & "Ф|"
                            Next
                            ownerRow("tv") = tStr.Substring(0, tStr.Length - 1)
                        End If
                    Case "KU"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ' The value is taken as "kf" only when it is exactly 8 characters; the "Ю"
                        ' type list in mode 2 is built the same way as for KF, one entry per "|"
                        ' part.
                        If GetStrings(strLine(nn).ToString).ToString.Length = 8 Then
                            ownerRow("kf") = GetStrings(strLine(nn).ToString)
                        End If
                        tStr = GetStrings(strLine(nn).ToString)
                        arrK = tStr.Split("|") 'Массив Идентификаторов
                        tStr = ""
                        If iFilter = 2 Then
                            For Each sOwnName In arrK
                                tStr = tStr & "Ю|"
                            Next
                            ownerRow("tv") = tStr.Substring(0, tStr.Length - 1)
                        End If
                    Case "DN"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ' The dotted date becomes slashed here, but the post-pass over owners
                        ' recomputes "dn" from "kf", replacing what DN stored.
                        ownerRow("dn") = GetStrings(strLine(nn).ToString).Replace(".", "/")
                    Case "FG"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("fg") = GetStrings(strLine(nn).ToString)
                    Case "ED"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("ed") = GetStrings(strLine(nn).ToString)
                    Case "NS"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("ns") = GetStrings(strLine(nn).ToString)
                    Case "RS"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("rs") = GetStrings(strLine(nn).ToString)
                    Case "PP"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("pp") = GetStrings(strLine(nn).ToString).Replace(".", "/")
                    Case "GR"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("gr") = GetStrings(strLine(nn).ToString)
                    Case "TV"
                        If ownId = 0 Then
                            ownerRow = BD.Tables("ownship").NewRow
                            ownerRow("nm") = GetStrings(strLine(nn).ToString)
                            ownerRow("parcel_id") = parId
                            BD.Tables("ownship").Rows.Add(ownerRow)
                            ownId = ownerRow("id")
                        End If
                        ownerRow("tv") = GetStrings(strLine(nn).ToString)
                        '==========================================
                    Case "CN"
                        ' A CN line opens a land-use part under the current parcel; iRead 2 sends
                        ' the following N= points to that part and nP restarts so its points are
                        ' numbered from 1.
                        nP = 0
                        iRead = 2 'чтение из колонок
                        partRows = BD.Tables("part").NewRow
                        partRows("cn") = GetStrings(strLine(nn).ToString)
                        partRows("parcel_id") = parId
                        BD.Tables("part").Rows.Add(partRows)
                        partId = partRows("id")
                    Case "N="
                        ' When parcel boundary points arrive for a parcel that has no owner yet,
                        ' an owner named "Anonimus" is created so every such parcel keeps at least
                        ' one owner row.
                        If parId <> 0 And iRead = 1 Then
                            If ownId = 0 Then
                                ownerRow = BD.Tables("ownship").NewRow
                                ownerRow("nm") = "Anonimus"
                                ownerRow("parcel_id") = parId
                                BD.Tables("ownship").Rows.Add(ownerRow)
                                ownId = ownerRow("id")
                            End If
                        End If
                        ' point_pp is the 1-based position of the point within its parcel or part;
                        ' nP is reset whenever a new parcel or part opens.
                        nP = nP + 1
                        pointRows = BD.Tables("point").NewRow
                        ' The pkt id is looked up by exact X and Y, which the second pass has
                        ' already added, so identical coordinates share one pkt row.
                        pointRows("point_id") = ChekForPoints(BD, Val(GetPoints(strLine(nn), PointsSpliter.PointX)), Val(GetPoints(strLine(nn), PointsSpliter.PointY)))
                        pointRows("point_pp") = nP
                        Select Case iRead
                            Case 1
                                pointRows("obj_type") = 1 'part_type "1" - parcel
                                pointRows("obj_id") = parId
                            Case 2
                                pointRows("obj_type") = 2 'part_type "2" - parts
                                pointRows("obj_id") = partId
                        End Select
                        BD.Tables("point").Rows.Add(pointRows)
                End Select
            Next
            .prBar.Visible = False
            ' Every parcel, placeholders included, gets its area from its own boundary points
            ' (obj_type 1); parts are handled in the same way further down.
            For Each parcelRow In BD.Tables("parcel").Rows
                parcelRow("area") = GetArea(BD, parcelRow("id"), 1)
            Next
            ' LE is normalised to exactly 13 comma fields, empty ones set to "-", with fields 0
            ' and 1 replaced by the name and "kf" of the parcel's first owner. Example: an empty
            ' LE with owner "Name" and code "1234567890" becomes
            ' "Name,1234567890,-,-,-,-,-,-,-,-,-,-,-". A parcel with no owners keeps "-" in both
            ' fields.
            For Each parcelRow In BD.Tables("parcel").Rows
                tVal = parcelRow("le") 'LE old value
                arrK = tVal.Split(",") 'Массив значений
                ' ReDim makes 14 slots, but only indexes 0 to 12 are joined, so any fields past
                ' the thirteenth are dropped.
                ReDim Preserve arrK(13) 'new Value

                For i = 0 To 12
                    If arrK(i) = vbNullString Then arrK(i) = "-"
                Next
                For Each ownerRow In BD.Tables("ownship").Select("parcel_id=" & parcelRow("id"))
                    arrK(0) = ownerRow("nm")
                    arrK(1) = ownerRow("kf")
                    Exit For
                Next
                tVal = ""
                For i = 0 To 12
                    tVal = tVal & arrK(i) & ","
                Next
                tVal = tVal.Substring(0, tVal.Length - 1)
                parcelRow("le") = tVal
                arrK = New String(0) {}

                ' SL is handled the same way but with 10 fields, indexes 0 to 9.
                tVal = parcelRow("sl") 'SL old value
                arrK = tVal.Split(",") 'Массив значений
                ReDim Preserve arrK(10) 'new Value
                For i = 0 To 9
                    If arrK(i) = vbNullString Then arrK(i) = "-"
                Next
                For Each ownerRow In BD.Tables("ownship").Select("parcel_id=" & parcelRow("id"))
                    arrK(0) = ownerRow("nm")
                    arrK(1) = ownerRow("kf")
                    Exit For
                Next
                tVal = ""
                For i = 0 To 9
                    tVal = tVal & arrK(i) & ","
                Next
                tVal = tVal.Substring(0, tVal.Length - 1)
                parcelRow("sl") = tVal

            Next

            For Each parcelRow In BD.Tables("parcel").Rows
                ' A parcel whose FL is empty or "-" is treated as selected: "fl" becomes "1" and
                ' "actual" True.
                tVal = parcelRow("fl")
                If tVal.Trim.Length = 0 Or tVal = "-" Then
                    parcelRow("fl") = "1"
                    parcelRow("actual") = True
                End If
                'Очистка значения Класифікатор поселень (Код, Назва) заразвязки по группе земель или наличию земель 6-зем
                If iFilter = 2 Then
                    ' In mode 2 a "pv" value shorter than 3 characters is replaced with the
                    ' default "ВЛ,-".
                    tVal = parcelRow("pv")
                    If tVal.Trim.Length < 3 Then parcelRow("pv") = "ВЛ,-"
                End If
            Next

            For Each partRows In BD.Tables("part").Rows
                partRows("area") = GetArea(BD, partRows("id"), 2)
            Next
            Dim sr() As String
            Dim SR1() As String
            tStr = ""

            ' DN is rebuilt for every owner with one date per "|"-separated name, each taken from
            ' the identifier at the same position. Example: nm "A|B" with kf "1234567890" pads kf
            ' to two entries; the missing second becomes "0000000001", whose first five digits are
            ' zeros, so it maps to "01/01/1901". The DN count therefore always equals the name
            ' count.
            For Each ownerRow In BD.Tables("ownship").Rows
                sDate = ownerRow("nm")
                sr = sDate.Split("|")
                tVal = ownerRow("kf")
                arrK = tVal.Split("|") 'Массив Идентификаторов
                ReDim Preserve arrK(0 To sr.Length - 1)
                ' SR1 is resized to this owner's name count each time, so entries left over from a
                ' previous owner with more names are dropped.
                ReDim Preserve SR1(0 To sr.Length - 1)
                For i = 0 To sr.Length - 1

                    If arrK(i) Is Nothing Then arrK(i) = "0000000001"

                    ' Only 10-character identifiers are decoded into a date; any other length
                    ' falls back to "01/01/1901".
                    If arrK(i).Length = 10 Then
                        SR1(i) = SetBirthDay(arrK(i))
                    Else
                        SR1(i) = "01/01/1901"
                    End If

                Next

                tStr = ""
                For i = 0 To SR1.Length - 1
                    tStr = tStr & SR1(i) & "|"
                Next
                ownerRow("dn") = tStr.Substring(0, tStr.Length - 1)
            Next

            ' Address rewriting runs only when bGetAdr is set and the file was read in mode 1.
            If bGetAdr Then
                Select Case iFilter
                    Case 1 'Когда указали, что всегда разбивать, то переписаем все адреса
                        For Each ownerRow In BD.Tables("ownship").Rows
                            tVal = ownerRow("au")

                            ' An empty or one-character address becomes nine fields of defaults.
                            If tVal.Trim.Length <= 1 Then
                                ownerRow("au") = "804,-,-,-,-,-,-,-,-"
                            Else
                                ' Commas and dots become spaces, then three halving passes
                                ' collapse runs of up to eight spaces into one before the text is
                                ' split into words.
                                tVal = tVal.Replace(",", " ").ToString
                                tVal = tVal.Replace(".", " ").ToString
                                tVal = tVal.Replace("  ", " ").ToString
                                tVal = tVal.Replace("  ", " ").ToString
                                tVal = tVal.Replace("  ", " ").ToString

                                arr = tVal.Split(" ")
                                ' When the second word is "Київ", words are packed as
                                ' "804,-,-,-,w0 w1,w2 w3,w4,w6,w8"; otherwise as "804,-,w0 w1,w2
                                ' w3,w4 w5,w6 w7,w8,w10,w12". Both give nine fields; w5 and w7, or
                                ' w9 and w11, are dropped, and words missing after ReDim yield
                                ' empty fields.
                                If arr(1) = "Київ" Then 'Zip,Area,RegionNA,City,"",street,house,korp,kvartira
                                    ReDim Preserve arr(9)

                                    ownerRow("au") = "804,-,-,-," & arr(0) & " " & arr(1) & "," & _
                                     arr(2) & " " & arr(3) & "," & arr(4) & "," & arr(6) & "," & arr(8)


                                Else
                                    ReDim Preserve arr(13)
                                    ownerRow("au") = "804,-," & arr(0) & " " & arr(1) & "," & _
                                     arr(2) & " " & arr(3) & "," & arr(4) & " " & arr(5) & "," & _
                                     arr(6) & " " & arr(7) & "," & arr(8) & _
                                     "," & arr(10) & "," & arr(12)
                                End If

                            End If
                        Next
                        For Each parcelRow In BD.Tables("parcel").Rows
                            tVal = parcelRow("ad")
                            ' Parcel addresses get five fields: an empty or one-character value
                            ' becomes "-,-,-,-,-"; otherwise the words become "-,w0 w1,w2,-,w4",
                            ' dropping w3 and anything after w5.
                            If tVal.Trim.Length <= 1 Then
                                parcelRow("ad") = "-,-,-,-,-"
                            Else

                                tVal = tVal.Replace(",", " ").ToString
                                tVal = tVal.Replace(".", " ").ToString
                                tVal = tVal.Replace("  ", " ").ToString
                                tVal = tVal.Replace("  ", " ").ToString
                                tVal = tVal.Replace("  ", " ").ToString
                                arr = tVal.Split(" ")
                                ReDim Preserve arr(5)

                                parcelRow("ad") = "-," & arr(0) & " " & arr(1) & "," & _
                                arr(2) & ",-," & arr(4)

                            End If
                        Next
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turns a 10-character identifier into a dd/MM/yyyy date: the first five characters are read
    ''' as a day number and that many days minus one are added to a fixed base date held as a tick
    ''' count, so "00001" yields the base date itself and "00002" the day after. "00000" and any
    ''' failure give "01/01/1901"; a trimmed length other than 10 gives "-". Non-numeric leading
    ''' characters read as 0 through Val, which lands one day before the base.
    ''' </summary>
    Function SetBirthDay(ByVal sKode As String) As String
        Dim d2 As Integer
        Dim strDate As Date
        If sKode.Trim.Length = 10 Then
            Try
                Select Case sKode.Substring(0, 5)
                    Case "00000"
                        SetBirthDay = "01/01/1901"
                    Case Else
                        d2 = Val(sKode.Substring(0, 5)) - 1
                        strDate = New Date(599266080000000000)
                        strDate = strDate.AddDays(d2)

                        SetBirthDay = Format(strDate.Day, "00") & "/" & Format(strDate.Month, "00") & "/" & Format(strDate.Year, "0000")
                End Select
            Catch
                SetBirthDay = "01/01/1901"
            End Try
        Else
            SetBirthDay = "-"
        End If
    End Function

    ''' <summary>
    ''' Adds one survey point to "pkt"; its id is read back by ChekForPoints, which GetFileAttr
    ''' relies on when linking "point" rows.
    ''' </summary>
    Sub AddPikets(ByVal bd As DataSet, ByVal pkN As String, ByVal pX As Double, ByVal pY As Double)
        Dim pkts As DataRow
        pkts = bd.Tables("pkt").NewRow
        pkts("pn") = pkN
        pkts("x") = pX
        pkts("y") = pY
        bd.Tables("pkt").Rows.Add(pkts)
    End Sub

    ''' <summary>
    ''' Extracts a key's value from a line. When the line has exactly two double quotes, the text
    ''' between them is returned with "_" and "?" turned into "і". Otherwise the first four and last
    ''' three characters are dropped, so a 12-character line returns the 5 characters starting at
    ''' index 4.
    ''' </summary>
    Private Function GetStrings(ByVal MyStr As String) As String
        Dim STrsRet As String
        Dim strLine() As String
        strLine = MyStr.Split(ChrW(34))
        If strLine.Length = 3 Then 'Значение не содержит символов типа запятая
            Return strLine(1).ToString.Replace("_", "і").Replace("?", "і")
        Else
            STrsRet = MyStr.Substring(4, MyStr.Length - 7)
            Return STrsRet

        End If
    End Function

    ''' <summary>
    ''' Returns the pkt id of the first row with exactly these coordinates, or 0 when none exists;
    ''' callers treat 0 as "not found", so a pkt row with id 0 could not be told apart from no
    ''' match.
    ''' </summary>
    Public Function ChekForPoints(ByVal mData As DataSet, ByVal pX As Double, ByVal pY As Double) As Integer
        Dim pointRows As DataRow
        Dim strData As String
        Dim rowInfo() As DataRow
        strData = "x=" & pX & " And y=" & pY
        ' Concatenating a Double uses the current culture, which can write a decimal comma;
        ' switching it to a dot keeps the Select filter valid, so 5432,1 becomes x=5432.1.
        strData = strData.Replace(",", ".")
        rowInfo = mData.Tables("pkt").Select(strData)
        If rowInfo.Length = 0 Then
            Return 0
        Else
            For Each pointRows In rowInfo
                Return pointRows("id")
            Next
        End If
    End Function

    ''' <summary>
    ''' Pulls one part of an N= line: the name is the text inside the first pair of quotes; X and Y
    ''' are the third and fourth comma fields with their first two characters removed, so a field
    ''' "X=100.5" returns "100.5". Callers pass the result to Val, which always reads a dot as the
    ''' decimal separator and ignores a trailing CR.
    ''' </summary>
    Private Function GetPoints(ByVal MyStr As String, ByVal [Operator] As PointsSpliter) As String
        Dim strLine() As String
        Select Case [Operator]
            Case PointsSpliter.PointName
                strLine = MyStr.Split(ChrW(34))
                Return strLine(1)
            Case PointsSpliter.PointX
                strLine = MyStr.Split(",")
                Return strLine(2).Substring(2, strLine(2).Length - 2)
            Case PointsSpliter.PointY
                strLine = MyStr.Split(",")
                Return strLine(3).Substring(2, strLine(3).Length - 2)

        End Select
    End Function

    ''' <summary>
    ''' Shows the classifier dialog for "gr" with the first comma field of mVal preselected,
    ''' labelled as the PP key.
    ''' </summary>
    Sub GetCountryCode(ByVal frm As Form, ByVal mVal As String)
        Dim frmJ As New frmCmb
        Dim arCode() As String
        arCode = mVal.Split(",")
        kls.FillCmbCls(frmJ.lstKls, "gr", arCode(0).ToString)
        frmJ.lKey.Text = "Ключ PP"
        frmJ.ShowDialog(frm)
    End Sub

    ''' <summary>
    ''' Edits one key of a parcel (parId), owner or part (ObjId) chosen by sKey, then updates the
    ''' DataSet row and the matching entries in Lst, whose item Tags are the row id followed by the
    ''' key, for example "7sc". Dialogs and DZK editors leave their result in NewValue; an empty
    ''' NewValue means cancel and nothing is written. Any exception in any branch ends the edit with
    ''' one generic error message.
    ''' </summary>
    Sub EditInfo(ByVal BD As DataSet, ByVal sKey As String, ByVal ObjId As Integer, _
    ByVal myValue As String, ByVal mFrm As Form, ByVal Lst As ListView, _
    ByVal parId As Integer, ByVal mComment As String, ByVal lstDL As ListView)
        Dim arrVal() As String
        Dim arInfo() As String
        Dim Item As ListViewItem
        Dim i As Integer
        Dim rowInfo() As DataRow
        Dim InfoRow As DataRow
        Dim DilRow As DataRow
        Dim ownParId As Integer
        Dim frmT As New frmTxtChange
        Dim frmC As New frmCmb
        Dim frmTD As New frmTD
        Dim frmP As New frmPidst
        Dim frmPP As New frmPasp
        Dim fs As New frmSvid

        Dim arTV As String

        Try
            Select Case sKey
                Case "tm"
                    DZK.EditTM(myValue, mFrm)
                    NewValue = DZK.TM
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "pz"
                    ' With button 1 the value is split into six comma fields and shown in
                    ' frmPidst; ReDim guarantees all six indexes exist for short values.
                    If CurrentButton = 1 Then
                        arInfo = myValue.Split(",")
                        ReDim Preserve arInfo(5)
                        frmP.tRadaKode.Text = arInfo(0)
                        frmP.tRType.Text = arInfo(1)
                        frmP.tDate.Text = arInfo(2)
                        frmP.tNum.Text = arInfo(3)
                        frmP.tSes.Text = arInfo(4)
                        frmP.tSkl.Text = arInfo(5)
                        frmP.ShowDialog(mFrm)
                    Else
                        DZK.EditPZ(myValue, mFrm)
                        NewValue = DZK.PZ
                    End If
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                ' Plain text keys are edited in a text dialog that shows mComment as its caption;
                ' the write-back also handles the special effects of "fl" and "sc".
                Case "sc", "tx", "fl", "kk", "zn"
                    frmT.lKey.Text = "Ключ " & sKey.ToUpper
                    frmT.tVal.Text = myValue
                    frmT.Label1.Text = mComment
                    frmT.ShowDialog(mFrm)
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "td"
                    ' The value is padded to four fields with Nothing turned into "", and empty
                    ' organ and worker fields are prefilled with the last-used values that
                    ' GetRegValue loads from the registry.
                    arInfo = myValue.Split(",")
                    ReDim Preserve arInfo(3)
                    For i = 0 To arInfo.Length - 1
                        If arInfo(i) Is Nothing Then arInfo(i) = ""
                    Next
                    If arInfo(2).TrimEnd.TrimStart.Length = 0 Then arInfo(2) = sLastOrgan
                    If arInfo(3).TrimEnd.TrimStart.Length = 0 Then arInfo(3) = sLastWorker
                    frmTD.tDType.Text = arInfo(0)
                    frmTD.tDate.Text = arInfo(1)
                    frmTD.tOrgan.Text = arInfo(2)
                    frmTD.tVuk.Text = arInfo(3)
                    frmTD.ShowDialog(mFrm)
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "ad"
                    DZK.EditAD(myValue, mFrm)
                    NewValue = DZK.AD
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "ls"
                    DZK.EditLS(myValue, mFrm)
                    NewValue = DZK.LS
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "ev"
                    DZK.EditEV(myValue, mFrm)
                    NewValue = DZK.EV
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "le"
                    DZK.EditLE(myValue, mFrm)
                    NewValue = DZK.LE
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "sl"
                    DZK.EditSL(myValue, mFrm)
                    NewValue = DZK.SL
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                Case "lm"
                    If CurrentButton = 1 Then
                        arrVal = Split(myValue, ",")
                        kls.FillCmbCls(frmC.lstKls, sKey, arrVal(0).ToString)
                        frmC.lKey.Text = "Ключ " & sKey.ToUpper
                        frmC.ShowDialog(mFrm)
                    Else
                        DZK.EditLM(myValue, mFrm)
                        NewValue = DZK.LM
                    End If
                    SetNewValueForParcel(BD, parId, sKey, Lst, lstDL)
                ' Classifier keys are written here directly instead of through
                ' SetNewValueForParcel; "kz" is stored as a number through Val, and only the first
                ' parcel row with this id is changed.
                Case "pf", "cv", "cp", "kz"
                    arrVal = Split(myValue, ",")
                    kls.FillCmbCls(frmC.lstKls, sKey, arrVal(0).ToString)
                    frmC.lKey.Text = "Ключ " & sKey.ToUpper
                    frmC.ShowDialog(mFrm)
                    If NewValue.Length > 0 Then
                        rowInfo = BD.Tables("parcel").Select("id=" & parId)
                        For Each InfoRow In rowInfo
                            If sKey = "kz" Then
                                InfoRow(sKey) = Val(NewValue)
                            Else
                                InfoRow(sKey) = NewValue
                            End If
                            Exit For
                        Next
                        For Each Item In Lst.Items
                            If Item.Tag = parId & sKey Then Item.SubItems(1).Text = NewValue
                        Next
                        NewValue = ""
                    End If
                    '-------------------------------
                Case "nm", "kf", "dn", "ns"
                    frmT.lKey.Text = "Ключ " & sKey.ToUpper
                    frmT.tVal.Text = myValue
                    frmT.Label1.Text = mComment
                    frmT.ShowDialog(mFrm)
                    If NewValue.Length > 0 Then
                        rowInfo = BD.Tables("ownship").Select("id=" & ObjId)
                        For Each InfoRow In rowInfo
                            InfoRow(sKey) = NewValue
                            ownParId = InfoRow("parcel_id")
                            Exit For
                        Next

                        For Each Item In Lst.Items
                            If Item.Tag = ObjId & sKey Then Item.SubItems(1).Text = NewValue
                        Next
                        ' Renaming an owner rewrites field 0 of the parcel's LE and SL and
                        ' refreshes their list entries. The outer loop runs at most once and only
                        ' when the owner row was found; reassigning rowInfo inside it does not
                        ' affect that loop.
                        If sKey = "nm" Then 'если изменяем имя, то изменяется поле ОК
                            For Each InfoRow In rowInfo
                                rowInfo = BD.Tables("parcel").Select("id=" & ownParId)
                                For Each DilRow In rowInfo
                                    DilRow("le") = SetNewValueForLE("nm", DilRow("le"), NewValue)
                                    DilRow("sl") = SetNewValueForSL("nm", DilRow("sl"), NewValue)
                                    For Each Item In Lst.Items
                                        If Item.Tag = ownParId & "sl" Then Item.SubItems(1).Text = DilRow("sl")
                                        If Item.Tag = ownParId & "le" Then Item.SubItems(1).Text = DilRow("le")
                                    Next
                                    Exit For
                                Next
                                Exit For
                            Next
                        End If
                        If sKey = "kf" Then
                            For Each InfoRow In rowInfo
                                ' A new identifier list recomputes DN with one SetBirthDay result
                                ' per "|" part, so "a|b" yields two entries, and field 1 of LE and
                                ' SL takes the new identifiers.
                                InfoRow("dn") = Join(Array.ConvertAll(NewValue.Split("|"), AddressOf SetBirthDay), "|")
                                rowInfo = BD.Tables("parcel").Select("id=" & ownParId)
                                For Each DilRow In rowInfo
                                    DilRow("le") = SetNewValueForLE("kf", DilRow("le"), NewValue)
                                    DilRow("sl") = SetNewValueForSL("kf", DilRow("sl"), NewValue)
                                    For Each Item In Lst.Items
                                        If Item.Tag = ownParId & "sl" Then Item.SubItems(1).Text = DilRow("sl")
                                        If Item.Tag = ownParId & "le" Then Item.SubItems(1).Text = DilRow("le")
                                    Next
                                    Exit For
                                Next
                                Exit For
                            Next

                            For Each Item In Lst.Items
                                If Item.Tag = ObjId & "dn" Then Item.SubItems(1).Text = Join(Array.ConvertAll(NewValue.Split("|"), AddressOf SetBirthDay), "|")
                            Next
                        End If
                        ' On the second tab the parcel entry in lstDL, whose Tag is the parcel id,
                        ' shows the owner's new name.
                        If iView = False Then 'если вкладка 2
                            If sKey = "nm" Then
                                For Each Item In lstDL.Items
                                    If Val(Item.Tag) = ownParId Then
                                        Item.Text = NewValue
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                        NewValue = ""
                    End If
                Case "au"
                    DZK.EditAU(myValue, mFrm)
                    NewValue = DZK.AU
                    SetNewValueForOwner(BD, ObjId, sKey, Lst)
                Case "tv"
                    DZK.EditTV(myValue, mFrm)
                    NewValue = DZK.TV
                    SetNewValueForOwner(BD, ObjId, sKey, Lst)
                Case "rs"
                    ' Registration certificate: three comma fields (number, date, issuer) are
                    ' shown in frmSvid.
                    arInfo = myValue.Split(",")
                    ReDim Preserve arInfo(2)
                    fs.tNum.Text = arInfo(0)
                    fs.tDate.Text = arInfo(1)
                    fs.tWho.Text = arInfo(2)
                    fs.ShowDialog(mFrm)
                    SetNewValueForOwner(BD, ObjId, sKey, Lst)
                Case "pp"
                    If CurrentButton = 1 Then
                        ' With button 1 the value may hold several owners separated by "|": the
                        ' first owner's comma fields prefill the form and every "|" part is listed
                        ' in lstVal.
                        arrVal = myValue.Split("|")
                        If arrVal.Length = 1 Then
                            arInfo = myValue.Split(",")
                        Else
                            arInfo = arrVal(0).Split(",")
                        End If
                        ReDim Preserve arInfo(5)
                        frmPP.tPType.Text = arInfo(0)
                        frmPP.tSer.Text = arInfo(1)
                        frmPP.tNum.Text = arInfo(2)
                        frmPP.tWho.Text = arInfo(3)
                        frmPP.tDate.Text = arInfo(4)
                        For Each arTV In arrVal
                            Item = New ListViewItem
                            Item.Text = arTV
                            frmPP.lstVal.Items.Add(Item)
                        Next
                        frmPP.ShowDialog(mFrm)
                    Else
                        DZK.EditPP(myValue, mFrm)
                        NewValue = DZK.PP
                    End If
                    SetNewValueForOwner(BD, ObjId, sKey, Lst)
                Case "fg", "ed", "gr"
                    arrVal = Split(myValue, ",")
                    kls.FillCmbCls(frmC.lstKls, sKey, arrVal(0).ToString)
                    frmC.lKey.Text = "Ключ " & sKey.ToUpper
                    frmC.ShowDialog(mFrm)
                    SetNewValueForOwner(BD, ObjId, sKey, Lst)
                ' Part classifier key: only the first "part" row with ObjId is updated, plus its
                ' list entry.
                Case "cn"
                    arrVal = Split(myValue, ",")
                    kls.FillCmbCls(frmC.lstKls, sKey, arrVal(0).ToString)
                    frmC.lKey.Text = "Ключ " & sKey.ToUpper
                    frmC.ShowDialog(mFrm)
                    If NewValue.Length > 0 Then
                        rowInfo = BD.Tables("part").Select("id=" & ObjId)
                        For Each InfoRow In rowInfo
                            InfoRow(sKey) = NewValue
                            Exit For
                        Next
                        For Each Item In Lst.Items
                            If Item.Tag = ObjId & sKey Then Item.SubItems(1).Text = NewValue
                        Next
                        NewValue = ""
                    End If
            End Select
        Catch
            MsgBox("Якась помилочка", vbCritical + vbOKOnly, "Обмінний файл")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds an LE string with field 0 ("nm") or field 1 ("kf") replaced and the rest copied
    ''' through index 12, so the result always has 13 fields. The input must have at least 13
    ''' fields, which GetFileAttr's normalisation provides; a shorter one throws and EditInfo
    ''' reports it. Example: key "kf", "-,-,a,…" and "123" give "-,123,a,…". Any other key returns
    ''' "".
    ''' </summary>
    Private Function SetNewValueForLE(ByVal key As String, ByVal sVal As String, ByVal keyValue As String) As String
        Dim j As Int16
        Dim strLE As String
        Dim arrVal() As String
        arrVal = sVal.Split(",")

        strLE = ""
        Select Case key
            Case "nm"
                strLE = keyValue & ","
                j = 1
                Do Until j > 12
                    strLE = strLE & arrVal(j) & ","
                    j = j + 1
                Loop
                strLE = strLE.Substring(0, strLE.Length - 1)
            Case "kf"
                strLE = arrVal(0) & "," & keyValue & ","
                j = 2
                Do Until j > 12
                    strLE = strLE & arrVal(j) & ","
                    j = j + 1
                Loop
                strLE = strLE.Substring(0, strLE.Length - 1)
        End Select
        Return strLE
    End Function

    ''' <summary>
    ''' Same as SetNewValueForLE for SL, which has 10 fields (indexes 0 to 9).
    ''' </summary>
    Private Function SetNewValueForSL(ByVal key As String, ByVal sVal As String, ByVal keyValue As String) As String
        Dim j As Int16
        Dim strSL As String
        Dim arrVal() As String
        arrVal = sVal.Split(",")

        strSL = ""
        Select Case key
            Case "nm"
                strSL = keyValue & ","
                j = 1
                Do Until j > 9
                    strSL = strSL & arrVal(j) & ","
                    j = j + 1
                Loop
                strSL = strSL.Substring(0, strSL.Length - 1)
            Case "kf"
                strSL = arrVal(0) & "," & keyValue & ","
                j = 2
                Do Until j > 9
                    strSL = strSL & arrVal(j) & ","
                    j = j + 1
                Loop
                strSL = strSL.Substring(0, strSL.Length - 1)
        End Select
        Return strSL
    End Function

    ''' <summary>
    ''' Computes the area of a parcel (ObjType 1) or part (ObjType 2) from its points in the order
    ''' Select returns the "point" rows, using the trapezoid form of the shoelace formula with a
    ''' closing edge from the last point to the first, and returns the absolute value in squared
    ''' coordinate units. Example: (0,0),(1,0),(1,1),(0,1) gives 0 + 0 − 1 + 0 = −1, returned as 1.
    ''' </summary>
    Public Function GetArea(ByVal BD As DataSet, ByVal ObjId As Integer, ByVal ObjType As Byte) As Double
        Dim aX() As Double
        Dim aY() As Double
        Dim CountVal, cV As Integer
        Dim Area As Double
        Dim myF As DataRow
        Dim pkt As DataRow
        Dim strSelect As String
        Dim myPointRows() As DataRow
        Dim Pkts() As DataRow
        Dim i As Integer
        Area = 0
        CountVal = 0

        strSelect = "obj_id=" & ObjId & " And obj_type=" & ObjType
        myPointRows = BD.Tables("point").Select(strSelect)

        For Each myF In myPointRows
            strSelect = "id=" & myF("point_id")
            Pkts = BD.Tables("pkt").Select(strSelect)
            'если имеются подразделы с записями номеров пикетов
            For Each pkt In Pkts
                ReDim Preserve aX(CountVal)
                ReDim Preserve aY(CountVal)
                aX(CountVal) = pkt("x")
                aY(CountVal) = pkt("y")
                CountVal = CountVal + 1
            Next
        Next

        cV = aX.Length - 1
        For i = 0 To aX.Length - 2
            Area = Area + ((aX(i + 1) - aX(i)) * (aY(i) + aY(i + 1))) / 2
        Next
        Area = Area + ((aX(0) - aX(cV)) * (aY(0) + aY(cV))) / 2
        If Area < 0 Then
            Return Area * -1
        Else
            Return Area
        End If

    End Function

    ''' <summary>
    ''' Reads settings at start-up. The first key holds "SN": if missing it is created with the
    ''' trial code of drive C: and iProgramm becomes 2; otherwise ChekCode classifies the stored
    ''' code. The second key holds the last save path, organ and worker; when it is missing or
    ''' cannot be opened for writing, it is created with "C:\" and empty strings, and a saved path
    ''' that no longer exists is reset to "C:\" and stored.
    ''' </summary>
    Sub GetRegValue()
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Ixritra\gsTelreRa")
        If regKey Is Nothing Then
            'no Value
            regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Ixritra\gsTelreRa")
            regKey.SetValue("SN", ScriptCodeTrialVersion(GetDriverVolume("C:")).ToString)
            iProgramm = 2
        Else
            'check Values
            ChekCode(regKey.GetValue("SN"))
        End If

        Try
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\LandLord\gsTelreRa", True)
            If regKey Is Nothing Then
                'Create new Key
                Dim regKey1 As Microsoft.Win32.RegistryKey
                regKey1 = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\LandLord\gsTelreRa")
                regKey1.SetValue("LastPath", "C:\")
                sSavePath = "C:\"
                regKey1.SetValue("LastOrg", "")
                sLastOrgan = ""
                regKey1.SetValue("LastWork", "")
                sLastWorker = ""
            Else
                'check Values
                sSavePath = regKey.GetValue("LastPath")
                If Not System.IO.Directory.Exists(sSavePath) Then
                    sSavePath = "C:\"
                    SetNewParameter("LastPath", sSavePath)
                End If
                sLastOrgan = regKey.GetValue("LastOrg")
                sLastWorker = regKey.GetValue("LastWork")
            End If
        Catch ex As Exception
            Dim regKey1 As Microsoft.Win32.RegistryKey
            regKey1 = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\LandLord\gsTelreRa")
            regKey1.SetValue("LastPath", "C:\")
            sSavePath = "C:\"
            regKey1.SetValue("LastOrg", "")
            sLastOrgan = ""
            regKey1.SetValue("LastWork", "")
            sLastWorker = ""
        End Try
    End Sub

    ''' <summary>
    ''' Writes one value into the settings key; any failure, including a missing key, is ignored.
    ''' </summary>
    Public Sub SetNewParameter(ByVal pName As String, ByVal pValue As String)
        Try
            Dim regKey As Microsoft.Win32.RegistryKey
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\LandLord\gsTelreRa", True)
            regKey.SetValue(pName, pValue)
            regKey.Close()
        Catch ex As Exception

        End Try
    End Sub

#Region "Check Code"

    ''' <summary>
    ''' Sets iProgramm to 1, 2 or 0 by comparing the stored code with the full and trial codes
    ''' computed from the C: volume serial number.
    ''' </summary>
    Private Sub ChekCode(ByVal sKode As String)
        If sKode = ScriptCodeFullVersion(GetDriverVolume("C:")).ToString Then
            iProgramm = 1
        Else
            If sKode = ScriptCodeTrialVersion(GetDriverVolume("C:")).ToString Then
                iProgramm = 2
            Else
                iProgramm = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a code from the volume serial: its absolute value is subtracted from the constant,
    ''' and digits of the result are arranged into four dash-separated groups of four characters,
    ''' where some digits are mapped to letters by using them as indexes into myChar. The trial
    ''' variant below uses the same steps with different digit positions, so the two codes differ
    ''' for the same serial.
    ''' </summary>
    Private Function ScriptCodeFullVersion(ByVal DrVol As Long) As String
        Dim myChar As Char() = {"C"c, "D"c, "W"c, "R"c, "N"c, "O"c, "Q"c, "P"c, "A"c, "F"c}
        Dim s1 As String
        If DrVol < 0 Then
            DrVol = DrVol * -1
        End If

        Dim n1 As Long = 9999999999 - DrVol
        Dim a As Char() = n1.ToString.ToCharArray

        s1 = a(8) & a(9) & myChar(Val(a(2))) & myChar(Val(a(3)))
        Dim s2 As String
        s2 = a(0) & a(1) & myChar(Val(a(7))) & myChar(Val(a(8)))
        Dim s3 As String
        s3 = a(6) & a(7) & myChar(Val(a(4))) & myChar(Val(a(5)))
        Dim s4 As String
        s4 = a(2) & a(3) & a(4) & a(5)

        Return s1 & "-" & s2 & "-" & s3 & "-" & s4

    End Function

    ''' <summary>
    ''' Returns the absolute serial number of the drive holding the given path, read through the
    ''' Scripting.FileSystemObject COM object.
    ''' </summary>
    Function GetDriverVolume(ByVal DriverName As String) As Long
        Dim oFSO As Object
        Dim oDrive As Object
        oFSO = CreateObject("Scripting.FileSystemObject")
        oDrive = oFSO.GetDrive(oFSO.GetDriveName(oFSO.GetAbsolutePathName(DriverName)))
        If oDrive.SerialNumber < 0 Then
            Return oDrive.SerialNumber * -1
        Else
            Return oDrive.SerialNumber
        End If
    End Function

    Private Function ScriptCodeTrialVersion(ByVal DrVol As Long) As String
        Dim myChar As Char() = {"C"c, "D"c, "W"c, "R"c, "N"c, "O"c, "Q"c, "P"c, "A"c, "F"c}
        Dim s1 As String
        If DrVol < 0 Then
            DrVol = DrVol * -1
        End If

        Dim n1 As Long = 9999999999 - DrVol
        Dim a As Char() = n1.ToString.ToCharArray

        s1 = a(2) & a(3) & myChar(Val(a(6))) & myChar(Val(a(7)))
        Dim s2 As String
        s2 = a(8) & a(9) & myChar(Val(a(0))) & myChar(Val(a(1)))

        Dim s3 As String
        s3 = a(0) & a(1) & myChar(Val(a(3))) & myChar(Val(a(4)))
        Dim s4 As String
        s4 = a(4) & a(5) & a(6) & a(7)

        Return s1 & "-" & s2 & "-" & s3 & "-" & s4

    End Function
#End Region

    ''' <summary>
    ''' Checks the number of digits before the decimal point after rounding to two decimals: f = 1
    ''' needs 6 digits for both X and Y; otherwise c True needs 7 and c False needs 6. Example:
    ''' 1234567.891 formats to 1234567.89, which has 7 digits. Any exception counts as passing.
    ''' </summary>
    Private Function ChekKoordLevel(ByVal x As Double, ByVal y As Double, ByVal f As Byte, ByVal c As Boolean) As Boolean
        Dim tX(), tY() As String
        Dim sX, sY As String
        Try
            sX = Format(x, "0.00").ToString : sY = Format(y, "0.00").ToString
            sX = sX.Replace(",", ".") : sY = sY.Replace(",", ".")
            tX = sX.Split(".") : tY = sY.Split(".")
            If f = 1 Then 'Внутриобмен
                If tX(0).Length <> 6 Or tY(0).Length <> 6 Then Return False Else Return True
            Else
                If c = True Then 'бтв
                    If tX(0).Length <> 7 Or tY(0).Length <> 7 Then Return False Else Return True
                Else 'гкин
                    If tX(0).Length <> 6 Or tY(0).Length <> 6 Then Return False Else Return True
                End If
            End If
        Catch
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Validates every parcel and lists each problem as a "terr" row through AddToError, showing
    ''' progress on fr. Most groups consider only parcels with "actual" True; the special-character
    ''' group uses "fl" = "1" instead. iCurr picks the rule set (1 or 2) and ch is passed into the
    ''' coordinate and parcel-code rules. Errors accumulate without stopping, but any exception ends
    ''' the run with its message.
    ''' </summary>
    Public Sub ChekParcel(ByVal bd As DataSet, ByVal fr As frmChek, ByVal iCurr As Byte, ByVal ch As Boolean)
        Try
            ' Earlier results are cleared first, so "terr" only ever holds the findings of this
            ' run.
            bd.Tables("terr").Clear() : bd.Tables("terr").Rows.Clear()
            Dim parcelRow As DataRow 'ділянка
            Dim partRow As DataRow 'угіддя
            Dim ownerRow As DataRow
            Dim pointRow As DataRow
            Dim pktRow As DataRow 'номер пикета
            Dim tStr As String 'temp value
            Dim valInfo As String
            Dim arInfo() As String 'Массив значений
            Dim ownInfo() As String 'значения всех собственников
            Dim tvInfo() As String
            Dim rowInfo() As DataRow 'строки таблицы
            Dim rowPkt() As DataRow

            Dim ownCount As Short
            Dim i, iK, iK1, iItem As Integer
            Dim p As Short
            Dim espress As Int16 'количество обязательных ключей синхронно проверяется с PZ
            Dim j, iRead As Byte
            Dim s, ss As String
            Dim vDin As String
            Dim bKoordOk As Boolean
            Dim dilS, myRes As Double

            Dim iErr As Boolean

            Dim arVar1() As String 'Массив для разделения данных на подзначения

            DilForChek = bd.Tables("parcel").Select("fl='1'").Length
            fr.Show()

            fr.mProgr.Minimum = 0
            fr.mProgr.Maximum = bd.Tables("parcel").Rows.Count
            fr.lInfo.Text = "Перевірка площ..."
            fr.lInfo.Refresh()
            i = 0
            For Each parcelRow In bd.Tables("parcel").Rows
                fr.mProgr.Value = i
                i = i + 1
                If parcelRow("actual") = True Then 'проверить, требовать его для проверки или нет
                    ' A part whose "cn" reads as 0 is flagged. Parcel and summed part areas are
                    ' divided by 10000 and compared at four decimals, so 12345.6 against 12345.0
                    ' gives "1.2346" against "1.2345" and is reported.
                    dilS = parcelRow("area") 'площадь участка
                    rowInfo = bd.Tables("part").Select("parcel_id=" & parcelRow("id")) 'проверить площадь
                    myRes = 0
                    For Each partRow In rowInfo
                        myRes = myRes + partRow("area") 'сложить всех площадь
                        If Val(partRow("cn")) = 0 Then
                            AddToError(bd, parcelRow("id"), "Запис угіддя повинен починатись з колонки по 6 зем.")
                        End If
                    Next
                    If Format(dilS / 10000, "0.0000").ToString <> Format(myRes / 10000, "0.0000").ToString Then
                        AddToError(bd, parcelRow("id"), "Площа ділянки не співпадає з сумою площ угідь")
                    End If
                End If
            Next

            fr.lInfo.Text = "Перевірка координат..."
            fr.lInfo.Refresh()
            i = 0
            For Each parcelRow In bd.Tables("parcel").Rows
                fr.mProgr.Value = i
                i = i + 1
                If parcelRow("actual") = True Then
                    ' Only the parcel's own boundary points (obj_type 1) are checked; the first
                    ' failing coordinate stops the search and one error is recorded for the
                    ' parcel.
                    rowPkt = bd.Tables("point").Select("obj_id=" & parcelRow("id") & " And obj_type=1")
                    bKoordOk = True
                    For Each pointRow In rowPkt
                        rowInfo = bd.Tables("pkt").Select("id=" & pointRow("point_id"))
                        For Each pktRow In rowInfo
                            bKoordOk = ChekKoordLevel(pktRow("x"), pktRow("y"), iCurr, ch)
                            If bKoordOk = False Then Exit For
                        Next
                        If bKoordOk = False Then Exit For
                    Next
                    If bKoordOk = False Then
                        AddToError(bd, parcelRow("id"), "Перевірте кількість знаків до коми у координатах")
                    End If
                End If
            Next
            '===============================
            If iCurr = 2 Then
                fr.lInfo.Text = "Перевірка кодів ділянок і класифікаторів ..."
                fr.lInfo.Refresh()
                i = 0
                For Each parcelRow In bd.Tables("parcel").Rows
                    fr.mProgr.Value = i
                    i = i + 1
                    If parcelRow("actual") = True Then
                        If ch = True Then
                            tStr = parcelRow("sc")
                            If IsNumeric(tStr) = False Then
                                AddToError(bd, parcelRow("id"), "Номер ділянки не є число")
                            End If
                            If tStr.Trim.Length <> 7 Then
                                AddToError(bd, parcelRow("id"), "Недостатньо даних у коді ділянки")
                            End If
                        End If
                        tStr = parcelRow("pf")
                        arInfo = tStr.Split(",")
                        ReDim Preserve arInfo(2)
                        If arInfo(0) = vbNullString Then
                            AddToError(bd, parcelRow("id"), "Ключ <PF> (Форма власності) - Відсутній або не має значення")
                        Else
                            tStr = kls.ChekKeyValue("pf", arInfo(0))
                            If tStr.Trim.Length = 0 Then
                                AddToError(bd, parcelRow("id"), "Ключ <PF> (Форма власності) - Невірно записано код форми власності")
                            End If
                        End If
                        tStr = parcelRow("lm")
                        arInfo = tStr.Split(",")
                        If arInfo.Length <> 7 Then
                            AddToError(bd, parcelRow("id"), "Ключ <LM> (Сервітути) - Порушено синтаксис")
                        End If

                        tStr = parcelRow("ls")
                        arInfo = tStr.Split(",")
                        If arInfo.Length <> 6 Then
                            AddToError(bd, parcelRow("id"), "Ключ <LS> (Обмеження) - Порушено синтаксис")
                        End If

                        tStr = parcelRow("tm")
                        arInfo = tStr.Split(",")
                        If arInfo.Length <> 4 Then
                            AddToError(bd, parcelRow("id"), "Ключ <TM> (Грошова оцінка) - Порушено синтаксис")
                        End If

                        tStr = parcelRow("pv")
                        arInfo = tStr.Split(",")
                        If arInfo.Length <> 2 Then
                            AddToError(bd, parcelRow("id"), "Ключ <PV> (Умови надання) - Порушено синтаксис")
                        End If

                        ' The PV field-count test runs a second time, so a bad PV produces two
                        ' identical entries.
                        tStr = parcelRow("pv")
                        arInfo = tStr.Split(",")
                        If arInfo.Length <> 2 Then
                            AddToError(bd, parcelRow("id"), "Ключ <PV> (Умови надання) - Порушено синтаксис")
                        End If
                        '===================================================
                        tStr = parcelRow("pz")
                        arInfo = tStr.Split(",")
                        ReDim Preserve arInfo(4)
                        If arInfo(0) = vbNullString Then
                            AddToError(bd, parcelRow("id"), "Ключ <PZ> (Підстава надання) - Невірно записано код підстави надання")
                        Else
                            tStr = kls.ChekKeyValue("pz", arInfo(0))
                            If tStr.Trim.Length = 0 Then
                                AddToError(bd, parcelRow("id"), "Ключ <PZ> (Підстава надання) - Невірно записано код підстави надання")
                            End If

                        End If
                        ' The PZ date is its second comma field and must be 10 characters after
                        ' trimming.
                        If arInfo(1) Is Nothing Then
                            AddToError(bd, parcelRow("id"), "Ключ <PZ> (Підстава надання) - Відсутня дата")
                        Else
                            If arInfo(1).Trim.Length <> 10 Then AddToError(bd, parcelRow("id"), "Ключ <PZ> (Підстава надання) - Невірно записано дату")
                        End If

                        tStr = parcelRow("pv")
                        arInfo = tStr.Split(",")
                        ReDim Preserve arInfo(2)
                        If arInfo(0) = vbNullString Then
                            AddToError(bd, parcelRow("id"), "Ключ <PV> (Умови надання) - Невірно записано код умови надання")
                        Else
                            tStr = kls.ChekKeyValue("pv", arInfo(0))

                            If tStr.Trim.Length = 0 Then
                                AddToError(bd, parcelRow("id"), "Ключ <PV> (Умови надання) - Невірно записано код умови надання")
                            End If
                        End If
                        '--------------------------
                        tStr = parcelRow("le")
                        arInfo = tStr.Split(",")
                        ReDim Preserve arInfo(13)
                        ' When LE field 9 holds more than one character, field 2 must be a code
                        ' known to the "le" classifier.
                        If arInfo(9) = vbNullString Then
                        Else
                            If arInfo(9).Trim.Length > 1 Then
                                If arInfo(2) = vbNullString Then
                                    AddToError(bd, parcelRow("id"), "Ключ <LE> (Оренда земельної ділянки) - Невірно записано код органу виконавчої влади або органу місцевого самоврядування")
                                Else
                                    tStr = kls.ChekKeyValue("le", arInfo(2))

                                    If tStr.Trim.Length = 0 Then
                                        AddToError(bd, parcelRow("id"), "Ключ <LE> (Оренда земельної ділянки) - Невірно записано код органу виконавчої влади або органу місцевого самоврядування")
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            fr.lInfo.Text = "Перевірка наявності обов'язкових дескрипторів..."
            fr.lInfo.Refresh()
            i = 0
            For Each parcelRow In bd.Tables("parcel").Rows
                fr.mProgr.Value = i
                i = i + 1
                If parcelRow("actual") = True Then
                    'Test1
                    tStr = parcelRow("cv")
                    If tStr.Trim.Length <= 2 Then
                        AddToError(bd, parcelRow("id"), "Ключ <CV> (Цільове використання) - відсутній або не має значення")
                    End If
                    'Test2
                    tStr = Str(parcelRow("kz"))
                    If Val(tStr) = 0 Then
                        AddToError(bd, parcelRow("id"), "Ключ <KZ> (Номер строки згідно форми 6-зем) - відсутній або не має значення")
                    End If
                    'Test3
                    tStr = parcelRow("lm")
                    If tStr.Trim.Length <= 2 Then
                        AddToError(bd, parcelRow("id"), "Ключ <LM> (Обмеження) - відсутній або не має значення")
                    End If
                    'Test4
                    tStr = parcelRow("pf")
                    If tStr.Trim.Length <= 2 Then
                        AddToError(bd, parcelRow("id"), "Ключ <PF> (Форма власності) - відсутній або не має значення")
                    End If
                    'Test5
                    tStr = parcelRow("td")
                    If tStr.Trim.Length <= 5 Then
                        AddToError(bd, parcelRow("id"), "Ключ <TD> (Вид технічної документації) - відсутній або не має значення")
                    End If
                    'Test6
                    tStr = parcelRow("pz")
                    If tStr.Trim.Length <= 5 Then
                        AddToError(bd, parcelRow("id"), "Ключ <PZ> (Підстава надання) - відсутній або не має значення")
                    End If
                    'Test7
                    tStr = parcelRow("pv")
                    If tStr.Trim.Length = 0 Then
                        AddToError(bd, parcelRow("id"), "Ключ <PV> (Умови надання) - відсутній або не має значення")
                    End If
                    'Test8
                    If iCurr = 1 Then
                        ' Rule set 1 accepts only "В" or "К" as the whole PV value and requires CP
                        ' to be present and not "-".
                        tStr = parcelRow("pv")
                        If tStr <> "В" And tStr <> "К" Then
                            AddToError(bd, parcelRow("id"), "Ключ <PV> (Умови надання) - Перевірте значення ключа ""В"" або ""К""")
                        End If
                    End If
                    'Test9
                    If iCurr = 1 Then
                        tStr = parcelRow("cp")
                        If tStr.Trim.Length = 0 Or tStr.Trim = "-" Then
                            AddToError(bd, parcelRow("id"), "Ключ <CP> (Цільове згідно підстави надання) - відсутній або не має значення")
                        End If
                    End If
                    'Test10
                    rowInfo = bd.Tables("ownship").Select("parcel_id=" & parcelRow("id"))
                    For Each ownerRow In rowInfo
                        'Test 11
                        ss = ownerRow("tv") 'тип владельца

                        ownInfo = ss.Split("|")
                        ' The owner is checked as a person when the first TV entry is "Ф" and as a
                        ' legal entity otherwise, even if later co-owners differ.
                        If ownInfo(0) = "Ф" Then
                            tStr = ownerRow("au")
                            If tStr.Trim.Length <= 5 Then
                                AddToError(bd, parcelRow("id"), "Ключ <AU> (Адреса проживання) - відсутній або не має значення")
                            End If
                            tStr = ownerRow("pp")
                            ownInfo = tStr.Split(",")
                            ' When PP has exactly three comma fields, the third must split into
                            ' exactly two space-separated parts (series and number).
                            If ownInfo.Length = 3 Then
                                arInfo = ownInfo(2).Split(" ")
                                'Test 20
                                If arInfo.Length <> 2 Then AddToError(bd, parcelRow("id"), "Ключ <PP> (паспортні дані) - Відсутні серія або номер документа")
                            End If
                            'Test 19
                            tStr = ownerRow("nm")
                            iK = 0
                            ' InStr returns a 1-based position, so any double space gives a value
                            ' above zero; the trim comparisons detect leading and trailing spaces.
                            iK = InStr(tStr, "  ")
                            If iK > 0 Then AddToError(bd, parcelRow("id"), "Ключ <NM> (назва власника) - Містить 2 пробіли...")
                            iK1 = tStr.TrimEnd.Length
                            If iK1 <> tStr.Length Then AddToError(bd, parcelRow("id"), "Ключ <NM> (назва власника) - Містить на прикінці запису пробіл...")

                            iK1 = tStr.TrimStart.Length
                            If iK1 <> tStr.Length Then AddToError(bd, parcelRow("id"), "Ключ <NM> (назва власника) - Містить на початку запису пробіл...")

                            Dim kodf() As String
                            tStr = ownerRow("kf")
                            kodf = tStr.Split("|")

                            ' Each "|"-separated identifier of a person must be exactly 10
                            ' characters after trimming.
                            For Each sMyS As String In kodf
                                tStr = sMyS
                                'Test 18
                                If tStr.Trim.Length <> 10 Then AddToError(bd, parcelRow("id"), "Ключ <KF> (Ідентифікаційний номер) - відсутній або має помилкове значення")
                            Next

                            If iCurr = 1 Then
                                'Test17
                                tStr = ownerRow("gr")
                                If tStr.Trim.Length = 0 Then AddToError(bd, parcelRow("id"), "Ключ <GR> (Громадянство) - відсутній або не має значення")
                            End If
                            'Test16
                            tStr = ownerRow("pp")
                            If tStr.Trim.Length <= 5 Then AddToError(bd, parcelRow("id"), "Ключ <PP> (Документ, що посвідчує особу) - відсутній або не має значення")
                        Else
                            tStr = ownerRow("au")
                            If tStr.Trim.Length <= 5 Then AddToError(bd, parcelRow("id"), "Ключ <AU> (Юридична адреса) - відсутній або не має значення")

                            ' For a legal entity, KF is only checked for length below 7, and the
                            ' remaining checks apply only under rule set 1.
                            tStr = ownerRow("kf")
                            If tStr.Trim.Length < 7 Then AddToError(bd, parcelRow("id"), "Ключ <KF> (Код ЗКПВ) - відсутній або не має значення")

                            If iCurr = 1 Then
                                'Test17
                                tStr = ownerRow("gr")
                                If tStr.Trim.Length = 0 Then AddToError(bd, parcelRow("id"), "Ключ <GR> (Держава) - відсутній або не має значення")
                                'Test13
                                tStr = ownerRow("ed")
                                If tStr.Trim.Length <= 2 Then AddToError(bd, parcelRow("id"), "Ключ <ED> (Вид економічної діяльності) - відсутній або не має значення")
                                'Test14
                                tStr = ownerRow("fg")
                                If tStr.Trim.Length <= 2 Then AddToError(bd, parcelRow("id"), "Ключ <FG> (Форма господарювання) - відсутній або не має значення")
                                'Test15
                                tStr = ownerRow("ns")
                                If tStr.Trim.Length <= 4 Then AddToError(bd, parcelRow("id"), "Ключ <NS> (Скорочена назва) - відсутній або не має значення")
                                'Test16
                                tStr = ownerRow("rs")
                                If tStr.Trim.Length <= 5 Then AddToError(bd, parcelRow("id"), "Ключ <RS> (Свідоцтво про реєстрацію) - відсутній або не має значення")

                            End If
                        End If
                    Next
                End If
            Next
            '====================================================================
            '=== spec symbols
            '=====================================================================
            If iCurr = 1 Then
                fr.lInfo.Text = "Перевірка на наявність недопустимих символів..."
                fr.lInfo.Refresh()
                i = 0
                For Each parcelRow In bd.Tables("parcel").Rows
                    fr.mProgr.Value = i
                    i = i + 1
                    If parcelRow("fl") = "1" Then
                        'Test1
                        tStr = parcelRow("kk")
                        arInfo = tStr.Split(".")
                        If arInfo.Length > 1 Then
                            AddToError(bd, parcelRow("id"), "Ключ <KK> (Кадастровий номер ділянки) - містить недопустимі символи (точку)")
                        End If
                        'Test 2
                        tStr = parcelRow("ad")
                        arInfo = tStr.Split(",")
                        If arInfo.Length <> 5 Then
                            AddToError(bd, parcelRow("id"), "Ключ <AD> (Адреса ділянки) - містить недопустимі символи (кому)")
                        End If
                        iErr = False
                        ' One dot in any address field is enough; the scan stops at the first and
                        ' reports once.
                        For iItem = 0 To arInfo.Length - 1
                            tStr = arInfo(iItem)
                            arVar1 = tStr.Split(".")
                            If arVar1.Length > 1 Then
                                iErr = True
                                Exit For
                            End If
                        Next
                        If iErr = True Then
                            AddToError(bd, parcelRow("id"), "Ключ <AD> (Адреса ділянки) - містить недопустимі символи (точку)")
                        End If
                        'Test3
                        tStr = parcelRow("td")
                        arInfo = tStr.Split(".")
                        If arInfo.Length > 1 Then
                            AddToError(bd, parcelRow("id"), "Ключ <TD> (Вид технічної документації) - містить недопустимі символи (точку)")
                        End If
                        'Test4
                        tStr = parcelRow("pz")
                        arInfo = tStr.Split(".")
                        If arInfo.Length > 1 Then
                            AddToError(bd, parcelRow("id"), "Ключ <PZ> (Підстава надання) - містить недопустимі символи (точку)")
                        End If
                        'Test5
                        tStr = parcelRow("pv")
                        arInfo = tStr.Split(".")
                        Dim arsSr() As String = tStr.Split(",")
                        If arInfo.Length > 1 Or arsSr.Length > 1 Then
                            AddToError(bd, parcelRow("id"), "Ключ <PV> (Умови надання) - містить недопустимі символи (точку або кому)")
                        End If
                        rowInfo = bd.Tables("ownship").Select("parcel_id=" & parcelRow("id"))
                        For Each ownerRow In rowInfo
                            tStr = ownerRow("tv")
                            ownInfo = tStr.Split("|")
                            If ownInfo(0) = "Ф" Then
                                tStr = ownerRow("au")
                                arInfo = tStr.Split(",")
                                If arInfo.Length <> 9 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <AU> (Адреса власника) - містить недопустимі символи (кому)")
                                End If
                                iErr = False
                                For iItem = 0 To arInfo.Length - 1
                                    tStr = arInfo(iItem)
                                    arVar1 = tStr.Split(".")
                                    If arVar1.Length > 1 Then
                                        iErr = True
                                        Exit For
                                    End If
                                Next
                                If iErr = True Then
                                    AddToError(bd, parcelRow("id"), "Ключ <AU> (Адреса власника) - містить недопустимі символи (точку)")
                                End If
                                tStr = ownerRow("nm")
                                arInfo = tStr.Split(".")
                                arsSr = tStr.Split(",")
                                If arInfo.Length > 1 Or arsSr.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <NM> (Назва Власника) - містить недопустимі символи (точку або кому)")
                                End If
                                tStr = ownerRow("pp")
                                arInfo = tStr.Split(".")
                                If arInfo.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <PP> (Документ що посвідчує особу) - містить недопустимі символи (точку)")
                                End If
                                tStr = ownerRow("kf")
                                arInfo = tStr.Split(".")
                                arsSr = tStr.Split(",")
                                If arInfo.Length > 1 Or arsSr.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <KF> (Ідентифікаційний номер власника) - містить недопустимі символи (точку або кому)")
                                End If
                                tStr = ownerRow("gr")
                                arInfo = tStr.Split(".")
                                If arInfo.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <GR> (Громадянство) - містить недопустимі символи (точку)")
                                End If
                                tStr = ownerRow("dn")
                                arInfo = tStr.Split(".")
                                arsSr = tStr.Split(",")
                                If arInfo.Length > 1 Or arsSr.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <DN> (Дата народження) - містить недопустимі символи (точку або кому)")
                                End If
                            Else
                                tStr = ownerRow("au")
                                arInfo = tStr.Split(",")
                                If arInfo.Length <> 9 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <AU> (Юридична адреса) - містить недопустимі символи (кому)")
                                End If
                                iErr = False
                                For iItem = 0 To arInfo.Length - 1
                                    tStr = arInfo(iItem)
                                    arVar1 = tStr.Split(".")
                                    If arVar1.Length > 1 Then
                                        iErr = True
                                        Exit For
                                    End If
                                Next
                                If iErr = True Then
                                    AddToError(bd, parcelRow("id"), "Ключ <AU> (Юридична адреса) - містить недопустимі символи (точку)")
                                End If
                                tStr = ownerRow("nm")
                                arInfo = tStr.Split(".")
                                arsSr = tStr.Split(",")
                                If arInfo.Length > 1 Or arsSr.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <NM> (Назва Власника) - містить недопустимі символи (точку або кому)")
                                End If
                                tStr = ownerRow("fg")
                                arInfo = tStr.Split(".")
                                If arInfo.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <FG> (Форма господарювання) - містить недопустимі символи (точку)")
                                End If
                                tStr = ownerRow("kf")
                                arInfo = tStr.Split(".")
                                arsSr = tStr.Split(",")
                                If arInfo.Length > 1 Or arsSr.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <KF> (Код ЗКПВ) - містить недопустимі символи (точку або кому)")
                                End If
                                tStr = ownerRow("gr")
                                arInfo = tStr.Split(".")
                                If arInfo.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <GR> (Громадянство) - містить недопустимі символи (точку)")
                                End If
                                'Test1
                                tStr = ownerRow("rs")
                                arInfo = tStr.Split(".")
                                If arInfo.Length > 1 Then
                                    AddToError(bd, parcelRow("id"), "Ключ <RS> (Свідоцтво про реєстрацію) - містить недопустимі символи (точку)")
                                End If
                            End If
                        Next
                    End If
                Next
            End If
            '============ Перевірка співвласників
            fr.lInfo.Text = "Перевірка співвласників..."
            fr.lInfo.Refresh()
            i = 0
            ' Co-owner consistency: the "|" count of TV sets the expected number of owners, and
            ' NM, KF and every comma field of AU and PP must have that many "|" parts.
            For Each parcelRow In bd.Tables("parcel").Rows
                fr.mProgr.Value = i
                i = i + 1
                If parcelRow("actual") = True Then
                    rowInfo = bd.Tables("ownship").Select("parcel_id=" & parcelRow("id"))
                    For Each ownerRow In rowInfo
                        tStr = ownerRow("tv")
                        tvInfo = tStr.Split("|")
                        ownCount = tvInfo.Length
                        'TEst 1
                        tStr = ownerRow("nm")
                        ownInfo = tStr.Split("|")
                        If ownCount <> ownInfo.Length Then
                            AddToError(bd, parcelRow("id"), "Ключ <TV> <-> <NM>  - Перевірте співвласників")
                        End If


                        tStr = ownerRow("kf")
                        ownInfo = tStr.Split("|")
                        If ownCount <> ownInfo.Length Then
                            AddToError(bd, parcelRow("id"), "Ключ <TV> <-> <KF>  - Перевірте співвласників")
                        End If
                        ' KF is padded to the TV count with "-" so the length check below can
                        ' index every owner; a "Ф" entry needs 10 characters and a "Ю" entry 8.
                        ReDim Preserve ownInfo(ownCount)

                        For iItem = 0 To ownInfo.Length - 1
                            If ownInfo(iItem) = vbNullString Then ownInfo(iItem) = "-"
                        Next

                        For j = 0 To ownCount - 1
                            vDin = tvInfo(j)
                            If vDin = "Ф" Then
                                If ownInfo(j).Length <> 10 Then AddToError(bd, parcelRow("id"), "Ключ <KF>  - Має помилкове значення (повинно бути 10 символів)")
                            Else
                                If vDin = "Ю" Then
                                    If ownInfo(j).Length <> 8 Then AddToError(bd, parcelRow("id"), "Ключ <KF>  - Має помилкове значення (повинно бути 8 символів)")
                                End If
                            End If
                        Next
                        'TEst 2
                        tStr = ownerRow("au")
                        ownInfo = tStr.Split(",")
                        bKoordOk = True
                        For Each tStr In ownInfo
                            arVar1 = tStr.Split("|")
                            If ownCount <> arVar1.Length Then
                                bKoordOk = False
                                Exit For
                            End If
                        Next
                        If bKoordOk = False Then
                            AddToError(bd, parcelRow("id"), "Ключ <TV> <-> <AU>  - Перевірте співвласників")
                        End If
                        'TEst 3
                        tStr = ownerRow("pp")
                        ownInfo = tStr.Split(",")
                        bKoordOk = True
                        For Each tStr In ownInfo
                            arVar1 = tStr.Split("|")
                            If ownCount <> arVar1.Length Then
                                bKoordOk = False
                                Exit For
                            End If
                        Next
                        If bKoordOk = False Then
                            AddToError(bd, parcelRow("id"), "Ключ <TV> <-> <PP>  - Перевірте співвласників")
                        End If
                    Next
                End If
            Next
            '===================================
            '===serviceSintx
            '=========================================
            If iCurr = 1 Then
                ' Rule set 1 expects 6 comma fields in PZ, rule set 2 expects 4.
                espress = 6
                iRead = 5
            Else
                espress = 4
                iRead = 3
            End If
            fr.lInfo.Text = "Перевірка синтаксису ключів..."
            fr.lInfo.Refresh()
            i = 0
            For Each parcelRow In bd.Tables("parcel").Rows
                fr.mProgr.Value = i
                i = i + 1
                If parcelRow("actual") = True Then
                    'test1
                    tStr = parcelRow("td")
                    arInfo = tStr.Split(",")
                    If arInfo.Length <> 4 Then
                        AddToError(bd, parcelRow("id"), "Ключ <TD> (Вид технічної документації) - порушено синтаксис")
                    End If
                    'test2
                    tStr = parcelRow("pz")
                    arInfo = tStr.Split(",")
                    If arInfo.Length <> espress Then
                        AddToError(bd, parcelRow("id"), "Ключ <PZ> (Підстава надання) - порушено синтаксис")
                    End If
                    'этот блок на Проверку ключей всех собственников
                    rowInfo = bd.Tables("ownship").Select("parcel_id=" & parcelRow("id"))
                    For Each ownerRow In rowInfo
                        tStr = ownerRow("tv")
                        arInfo = tStr.Split("|")
                        j = 0
                        ' j follows the owner's position in TV so that the matching "|" part of
                        ' the PP document code is checked for persons.
                        For Each tStr In arInfo
                            valInfo = tStr
                            If valInfo = "Ф" Then
                                'test 3
                                tStr = ownerRow("pp")
                                ownInfo = tStr.Split(",")
                                ReDim Preserve ownInfo(3)
                                For p = 0 To 2
                                    If ownInfo(p) = vbNullString Then
                                        ownInfo(p) = "-"
                                    End If
                                Next
                                ' The second comma field of PP is split by "|" and padded to the
                                ' TV count; the entry for this owner must be a code known to the
                                ' "pp" classifier.
                                s = ownInfo(1) 'kf
                                ownInfo = s.Split("|")
                                ReDim Preserve ownInfo(arInfo.Length - 1)
                                For p = 0 To ownInfo.Length - 1
                                    If ownInfo(p) = vbNullString Then ownInfo(p) = "-"
                                Next
                                tStr = kls.ChekKeyValue("pp", ownInfo(j))
                                If tStr.Trim.Length = 0 Then AddToError(bd, parcelRow("id"), "Ключ <PP> (Документ що посвідчує особу) - Код документа не відповідає класифікатору")
                            Else
                                If valInfo = "Ю" Then
                                    'test 4
                                    If iCurr = 1 Then
                                        tStr = ownerRow("rs")
                                        arInfo = tStr.Split(",")
                                        If arInfo.Length <> 3 Then
                                            AddToError(bd, parcelRow("id"), "Ключ <RS> (Свідоцтво про реєстрацію) - порушено синтаксис")
                                        End If
                                    End If
                                End If
                            End If
                            j = j + 1
                        Next
                    Next


                End If
            Next
            '------
            fr.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Додаткова інформація")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the parcel's "bool" column False and appends one "terr" row with the parcel id and
    ''' message; repeated failures add repeated rows.
    ''' </summary>
    Private Sub AddToError(ByVal BD As DataSet, ByVal pId As Integer, ByVal ErrDesk As String)
        Dim terrRows, parcelRow As DataRow
        Dim ddd() As DataRow
        ddd = BD.Tables("parcel").Select("id=" & pId)
        For Each parcelRow In ddd
            parcelRow("bool") = False
            Exit For
        Next
        terrRows = BD.Tables("terr").NewRow
        terrRows("parcel_id") = parcelRow("id")
        terrRows("comment") = ErrDesk
        BD.Tables("terr").Rows.Add(terrRows)
    End Sub

    ''' <summary>
    ''' Writes NewValue into column Key of the first parcel row with id pId, then refreshes the
    ''' lists and clears NewValue; an empty NewValue changes nothing. Setting "fl" also sets
    ''' "actual" (False only for "0") and recolours the entry in lD, "td" takes sOrgan from its
    ''' third comma field, and "sc" renames the entry in lD when iView is True.
    ''' </summary>
    Private Sub SetNewValueForParcel(ByVal BD As DataSet, ByVal pId As Integer, ByVal Key As String, ByVal lst As ListView, ByVal lD As ListView)
        If NewValue.Length > 0 Then
            Dim myItem As ListViewItem
            Dim parRow As DataRow
            Dim rowInfo() As DataRow
            Dim arInfo() As String
            rowInfo = BD.Tables("parcel").Select("id=" & pId)
            For Each parRow In rowInfo
                parRow(Key) = NewValue
                If Key = "fl" Then
                    If NewValue = "0" Then
                        parRow("actual") = False
                    Else
                        parRow("actual") = True
                    End If
                End If
                If Key = "td" Then
                    arInfo = NewValue.Split(",")
                    sOrgan = arInfo(2)
                End If
                Exit For
            Next
            For Each myItem In lst.Items
                ' Entries in lst are matched by Tag equal to the id followed by the key, e.g.
                ' "7fl" for parcel 7.
                If myItem.Tag = pId & Key Then myItem.SubItems(1).Text = NewValue
            Next
            If Key = "fl" Then
                For Each myItem In lD.Items
                    If myItem.Tag = pId.ToString Then
                        If NewValue = "0" Then
                            myItem.BackColor = Drawing.Color.LightSteelBlue
                        Else
                            myItem.BackColor = Drawing.Color.LightYellow
                        End If
                        Exit For
                    End If
                Next
            End If
            If Key = "sc" Then
                If iView Then
                    For Each myItem In lD.Items
                        If myItem.Tag = pId.ToString Then
                            myItem.Text = "Ділянка № " & NewValue
                            Exit For
                        End If
                    Next
                End If
            End If
            NewValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Owner counterpart of SetNewValueForParcel: writes NewValue into the first "ownship" row with
    ''' id pId, refreshes the entry whose Tag is the id followed by the key, and clears NewValue; an
    ''' empty NewValue changes nothing.
    ''' </summary>
    Private Sub SetNewValueForOwner(ByVal BD As DataSet, ByVal pId As Integer, ByVal Key As String, ByVal lst As ListView)
        If NewValue.Length > 0 Then
            Dim myItem As ListViewItem
            Dim parRow As DataRow
            Dim rowInfo() As DataRow
            rowInfo = BD.Tables("ownship").Select("id=" & pId)
            For Each parRow In rowInfo
                parRow(Key) = NewValue
                Exit For
            Next
            For Each myItem In lst.Items
                If myItem.Tag = pId & Key Then myItem.SubItems(1).Text = NewValue
            Next
            NewValue = ""
        End If
    End Sub

End Module
