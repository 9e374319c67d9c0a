' Turns the parcel data held in mData into two kinds of output. SaveFileTr walks every parcel row
' and, for each one, pulls its owners from "ownship", its boundary points through "point" into
' "pkt", and its land parts from "part" with their own points. It appends each resulting text line
' to the list on a new frmLst and shows that form. SetNewADForRegion and SetNewAUForRegion rebuild
' the comma-separated parcel and owner addresses used by that export. SetPPForRegion regroups
' pipe-separated columns, and CreateKart writes one parcel's card into a new Word document.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Nothing is written to disk here; every line goes into newFrmLst.lstFile through AddListItem
    ''' in output order, and the form is shown at the end.
    ''' </summary>
    Private Sub SaveFileTr()
        Dim newFrmLst As New frmLst
        Dim GroundCount, RingCount As Integer
        Dim DR1(), DR2(), DR3(), DR4(), DR5() As DataRow
        Dim pntarr() As String
        Dim CurrentPoint As Integer
        Dim lBCL, lECL As Color
        ' lBCL colours the block header line and each parcel header line; every other line,
        ' including the "#" lines for extra info and land parts, uses lECL.
        lBCL = System.Drawing.Color.LightYellow
        lECL = System.Drawing.Color.AliceBlue
        GroundCount = 0
        RingCount = 0
        newFrmLst.lstFile.Items.Clear()
        Dim DRParcel, DROwnship, DRPoint, DRPkt, DRPart As DataRow
        Dim priXarr(), priYarr() As Double
        If (mData.Tables("parcel").Rows.Count > 0) Then ' Условие для не добавления таблицы дескрипции при отсутствии записей в ней
            ' Select() with no filter returns every parcel row, so each parcel becomes one
            ' numbered block.
            DR1 = mData.Tables("parcel").Select()

            AddListItem("# Технология ТЕPPИТОPИЯ, кваpтал", newFrmLst.lstFile, lBCL)
            AddListItem("BL,BC=""10"",", newFrmLst.lstFile, lECL)
            AddListItem("BL,BC=""10"",", newFrmLst.lstFile, lECL)
            AddListItem("DS=""" + koatu + """" + ",", newFrmLst.lstFile, lECL)
            AddListItem("SD="""",", newFrmLst.lstFile, lECL)
            AddListItem("SZ=""га."",", newFrmLst.lstFile, lECL)
            ' The date uses the current culture's short date format, so its look depends on the
            ' machine's settings.
            AddListItem("DT=""" + DateAndTime.Now.ToShortDateString() + """" + ",", newFrmLst.lstFile, lECL)
            ' GroundCount is never reset inside the loop, so parcels are numbered 1, 2, 3… across
            ' the whole export.
            For Each DRParcel In DR1
                GroundCount = (GroundCount + 1)
                AddListItem("# Участок " + GroundCount.ToString, newFrmLst.lstFile, lBCL)
                AddListItem(("SR,SC=""" & DRParcel.Item("sc")) & """" & ",", newFrmLst.lstFile, lECL)

                ' The filter is built by concatenating the id, so it assumes a numeric id. DR2 is
                ' read twice: first for the NM line of each owner, and again below for each
                ' owner's remaining fields.
                DR2 = mData.Tables("ownship").Select("parcel_id=" & DRParcel.Item("id")) ' Выбираем владельца участка (если их еще не добавлять!?) из таблицы OWNSHIP по ссылке на id участка из PARCEL
                For Each DROwnship In DR2
                    AddListItem(("NM=""" & DROwnship.Item("nm") & """" & ","), newFrmLst.lstFile, lECL)
                Next

                Dim currentAD As String
                currentAD = DRParcel.Item("ad")
                currentAD = currentAD.Replace(".", " ")
                Dim mCurParcelAD() As String = currentAD.Split(",")

                ReDim Preserve mCurParcelAD(5)

                Dim substr As Integer
                For substr = 0 To mCurParcelAD.Length - 1
                    If (mCurParcelAD(substr) Is Nothing) Then
                        mCurParcelAD(substr) = ""
                    End If
                Next substr

                ' The raw "ad" value goes to SetNewADForRegion, which does its own splitting.
                AddListItem("AD=""" + SetNewADForRegion(DRParcel.Item("ad")) + """" + ",", newFrmLst.lstFile, lECL)

                AddListItem(("PF=""" & DRParcel.Item("pf") & """" & ","), newFrmLst.lstFile, lECL)

                ' Area is divided by 10000 to give the hectares named in the SZ header line.
                ' Format uses the culture's decimal separator, so a comma is replaced with a dot;
                ' for example, an area of 12345 becomes "AS=1.2345,".
                AddListItem("AS=" + Format(DRParcel.Item("area") / 10000, "0.0000").Replace(",", ".") + ",", newFrmLst.lstFile, lECL)
                AddListItem("PS=0.00,", newFrmLst.lstFile, lECL)
                AddListItem("MS=0.0000,", newFrmLst.lstFile, lECL)
                AddListItem("# Доп. информация", newFrmLst.lstFile, lECL)
                AddListItem(("TX=""" & DRParcel.Item("tx") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("KZ=""" & DRParcel.Item("kz") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("CV=""" & DRParcel.Item("cv") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("CP=""" & DRParcel.Item("cp") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("LM=""" & DRParcel.Item("lm") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("FL=""" & DRParcel.Item("fl") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("KK=""" & DRParcel.Item("kk") & """" & ","), newFrmLst.lstFile, lECL)

                AddListItem(("PZ=""" & DRParcel.Item("pz") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("TD=""" & DRParcel.Item("td") & """" & ","), newFrmLst.lstFile, lECL)
                AddListItem(("PV=""" & DRParcel.Item("pv") & """" & ","), newFrmLst.lstFile, lECL)

                ' Second pass over the same owners: each owner gets its TV…KF group, so with two
                ' owners both NM lines come before both groups.
                For Each DROwnship In DR2
                    AddListItem(("TV=""" & DROwnship.Item("tv") & """" & ","), newFrmLst.lstFile, lECL)
                    AddListItem(("PP=""" & DROwnship.Item("pp") & """" & ","), newFrmLst.lstFile, lECL)
                    AddListItem(("DN=""" & DROwnship.Item("dn") & """" & ","), newFrmLst.lstFile, lECL)
                    AddListItem(("FG=""" & DROwnship.Item("fg") & """" & ","), newFrmLst.lstFile, lECL)
                    AddListItem(("ED=""" & DROwnship.Item("ed") & """" & ","), newFrmLst.lstFile, lECL)
                    AddListItem(("NS=""" & DROwnship.Item("ns") & """" & ","), newFrmLst.lstFile, lECL)
                    AddListItem(("RS=""" & DROwnship.Item("rs") & """" & ","), newFrmLst.lstFile, lECL)

                    currentAD = DROwnship.Item("au")
                    currentAD = currentAD.Replace(".", " ")
                    Dim mCurOwnerAU() As String = currentAD.Split(",")

                    ReDim Preserve mCurOwnerAU(9)

                    For substr = 0 To mCurOwnerAU.Length - 1
                        If (mCurOwnerAU(substr) Is Nothing) Then
                            mCurOwnerAU(substr) = ""
                        End If
                    Next substr

                    ' The raw "au" value goes to SetNewAUForRegion, which does its own splitting.
                    AddListItem("AU=""" + SetNewAUForRegion(DROwnship.Item("au")) + """" + ",", newFrmLst.lstFile, lECL)

                    AddListItem(("GR=""" & DROwnship.Item("gr") & """" & ","), newFrmLst.lstFile, lECL)
                    AddListItem(("KF=""" & DROwnship.Item("kf") & """" & ","), newFrmLst.lstFile, lECL)
                Next
                'Ищем координаты

                DR3 = mData.Tables("point").Select("obj_id=" & DRParcel.Item("id") & " And obj_type=1")
                ' substr is reused here as the next free index in the coordinate arrays.
                substr = 0
                ReDim priXarr(-1), priYarr(-1), pntarr(-1)
                For Each DRPoint In DR3
                    DR4 = mData.Tables("pkt").Select("id=" & DRPoint.Item("point_id")) 'Point_id
                    For Each DRPkt In DR4
                        ' The arrays, emptied above, grow by one per point, so a parcel without
                        ' points gets no point lines.
                        ReDim Preserve priXarr(substr), priYarr(substr), pntarr(substr)
                        priXarr(substr) = DRPkt.Item("x")
                        priYarr(substr) = DRPkt.Item("y")
                        pntarr(substr) = DRPkt.Item("pn") 'Для vgk
                        substr = substr + 1
                    Next
                Next
                ' Every point except the last ends with a trailing comma, and the last is written
                ' separately without one. With 3 points, this loop writes N=1 and N=2, then the
                ' next line writes N=3. With 0 points, this loop runs from 0 to -2 and the
                ' last-point guard is false.
                For CurrentPoint = 0 To priXarr.Length - 2
                    ' N is a 1-based sequence number, NP is the pkt row's pn, X and Y have two
                    ' decimals with a dot separator, and MX and MY are fixed zeros.
                    AddListItem("N=" + (CurrentPoint + 1).ToString + ",NP=" + """" + pntarr(CurrentPoint) + """" + ",X=" + Format(priXarr(CurrentPoint), "0.00").Replace(",", ".") + ",Y=" + Format(priYarr(CurrentPoint), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00,", newFrmLst.lstFile, lECL)
                Next
                substr = priXarr.Length - 1
                If substr >= 0 Then AddListItem("N=" + (substr + 1).ToString + ",NP=" + """" + pntarr(substr) + """" + ",X=" + Format(priXarr(substr), "0.00").Replace(",", ".") + ",Y=" + Format(priYarr(substr), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00", newFrmLst.lstFile, lECL)

                'Это угодья
                DR5 = mData.Tables("part").Select("parcel_id=" & DRParcel.Item("id"))
                ' RingCount restarts for each parcel, so "# Угодие 2(3)" is the second land part
                ' of the third parcel.
                RingCount = 0

                For Each DRPart In DR5
                    RingCount = (RingCount + 1)
                    AddListItem("# Угодие " & RingCount & "(" & GroundCount & ")", newFrmLst.lstFile, lECL)
                    AddListItem("CL,CI=1,LC=""1"",", newFrmLst.lstFile, lECL)
                    AddListItem(("CN=""" & DRPart.Item("cn") & """" & ","), newFrmLst.lstFile, lECL)
                    ' Same hectare conversion and dot separator as the parcel's AS line.
                    AddListItem("AL=" + Format(DRPart.Item("area") / 10000, "0.0000").Replace(",", ".") + ",", newFrmLst.lstFile, lECL)
                    AddListItem("PL=0.00,", newFrmLst.lstFile, lECL)
                    AddListItem("ML=0.0000,", newFrmLst.lstFile, lECL)

                    ' Points are matched by the part's id with obj_type=2, so a part and the
                    ' parcel never share a point list.
                    DR3 = mData.Tables("point").Select("obj_id=" & DRPart.Item("id") & " And obj_type=2")
                    substr = 0
                    ' Empties the arrays, so a plot without points gets no point lines.
                    ReDim priXarr(-1), priYarr(-1), pntarr(-1)
                    For Each DRPoint In DR3
                        DR4 = mData.Tables("pkt").Select("id=" & DRPoint.Item("point_id")) 'Point_id
                        For Each DRPkt In DR4
                            ReDim Preserve priXarr(substr), priYarr(substr), pntarr(substr)
                            priXarr(substr) = DRPkt.Item("x")
                            priYarr(substr) = DRPkt.Item("y")
                            pntarr(substr) = DRPkt.Item("pn") 'Для vgk
                            substr = substr + 1
                        Next
                    Next
                    ' Same trailing-comma rule as for parcel points: only the last point line has
                    ' no comma.
                    For CurrentPoint = 0 To priXarr.Length - 2
                        AddListItem("N=" + (CurrentPoint + 1).ToString + ",NP=" + """" + pntarr(CurrentPoint) + """" + ",X=" + Format(priXarr(CurrentPoint), "0.00").Replace(",", ".") + ",Y=" + Format(priYarr(CurrentPoint), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00,", newFrmLst.lstFile, lECL)
                    Next
                    substr = priXarr.Length - 1
                    If substr >= 0 Then AddListItem("N=" + (substr + 1).ToString + ",NP=" + """" + pntarr(substr) + """" + ",X=" + Format(priXarr(substr), "0.00").Replace(",", ".") + ",Y=" + Format(priYarr(substr), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00", newFrmLst.lstFile, lECL)
                Next
            Next
            ' Show is non-modal, so SaveFileTr returns while the list form stays open.
            newFrmLst.Show()

        Else
            MsgBox("Немає даних для запису", , "Не мудруй...")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds a comma-separated address. Field 0 is kept only if it is longer than 2 characters,
    ''' field 1 must be longer than 3, and fields 2–4 are added with the labels буд., корп. and кв.
    ''' Example: "Town,Main,12,-,5" gives "Town Main буд. 12 кв. 5". Any exception returns "Не
    ''' вдалось визначити".
    ''' </summary>
    Private Function SetNewADForRegion(ByVal t As String) As String
        Dim vNew As String
        Dim v() As String
        Dim out As String
        Try
            'відкидаємо обласні записи
            out = ""
            ' Split never yields Nothing entries, so the Nothing checks below only hit slots added
            ' by ReDim Preserve. Padding to 6 slots lets short input be indexed without going out
            ' of range; slot 5 is never read.
            v = t.Split(",")
            ReDim Preserve v(5)
            If v(0) Is Nothing Then
            Else
                ' A field 0 of 2 characters or fewer is dropped, but building continues from field
                ' 1.
                If v(0).ToString.Length > 2 Then : out = v(0).ToString : End If
            End If
            ' v(1) is Nothing only when the input has no comma, so the result is field 0 or "Не
            ' визначена".
            If v(1) Is Nothing Then
                If out.Length = 0 Then
                    SetNewADForRegion = "Не визначена"
                Else
                    SetNewADForRegion = out
                End If
                Exit Function
            End If
            ' A field 1 of 3 characters or fewer ends the address there. Once it passes, out is
            ' non-empty, so the out.Length checks below are always true.
            If v(1).ToString.Length > 3 Then
                If out.Length > 0 Then
                    out = out & " " & v(1).ToString
                Else
                    out = v(1).ToString
                End If
            Else
                If out.Length = 0 Then
                    SetNewADForRegion = "Не визначена"
                Else
                    SetNewADForRegion = out
                End If
                Exit Function
            End If

            If v(2) Is Nothing Then
            Else
                ' A part made only of hyphens and spaces counts as empty, but the untrimmed
                ' original text is what gets appended.
                vNew = v(2).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    If out.Length > 0 Then
                        out = out & " " & "буд." & " " & v(2).ToString
                    End If
                End If
            End If

            If v(3) Is Nothing Then
            Else
                vNew = v(3).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    If out.Length > 0 Then
                        out = out & " " & "корп." & " " & v(3).ToString
                    End If
                End If
            End If

            If v(4) Is Nothing Then
            Else
                vNew = v(4).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    If out.Length > 0 Then
                        out = out & " " & "кв." & " " & v(4).ToString
                    End If
                End If
            End If
            If out.Length = 0 Then
                SetNewADForRegion = "Не визначена"
            Else
                SetNewADForRegion = out
            End If

        Catch
            SetNewADForRegion = "Не вдалось визначити"
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds an owner address from its comma-separated fields. Fields 0 and 1 are ignored,
    ''' fields 2–5 are joined with spaces, and fields 6–8 get the labels буд., корп. and кв.
    ''' Example: ",,R,D,T,S,7,-,-" gives "R D T S буд. 7". Any exception returns an empty string.
    ''' </summary>
    Private Function SetNewAUForRegion(ByVal t As String) As String
        Dim vNew As String
        Dim v() As String
        Dim out As String
        Try
            'відкидаємо обласні записи
            out = ""
            out = ""
            v = t.Split(",")
            ' Padding to 10 slots lets short input be indexed; slot 9 is never read.
            ReDim Preserve v(9)
            If v(2) Is Nothing Then
            Else
                ' Unlike the other fields, field 2 also ignores dots when deciding whether it is
                ' empty.
                vNew = v(2).ToString.Replace("-", "").Replace(".", "").Trim
                If vNew.Length > 0 Then
                    out = v(2).ToString
                End If
            End If

            If v(3) Is Nothing Then
            Else
                vNew = v(3).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    If out.Length > 0 Then
                        out = out & " " & v(3).ToString
                    Else
                        out = v(3).ToString
                    End If
                End If
            End If

            ' Field 4 is required: if it is missing or blank, the function returns what it has
            ' built so far, or "Не визначена".
            If v(4) Is Nothing Then
                If out.Length > 0 Then
                    SetNewAUForRegion = out
                Else
                    SetNewAUForRegion = "Не визначена"
                End If
                Exit Function
            Else
                vNew = v(4).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    If out.Length > 0 Then
                        out = out & " " & v(4).ToString
                    Else
                        out = v(4).ToString
                    End If
                Else
                    If out.Length > 0 Then
                        SetNewAUForRegion = out
                    Else
                        SetNewAUForRegion = "Не визначена"
                    End If
                    Exit Function
                End If
            End If
            ' Field 5 follows the same rule, so the labelled building, block and flat parts are
            ' only reached when fields 4 and 5 both have content.
            If v(5) Is Nothing Then
                If out.Length > 0 Then
                    SetNewAUForRegion = out
                Else
                    SetNewAUForRegion = "Не визначена"
                End If
                Exit Function
            Else
                vNew = v(5).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    If out.Length > 0 Then
                        out = out & " " & v(5).ToString
                    Else
                        out = v(5).ToString
                    End If
                Else
                    If out.Length > 0 Then
                        SetNewAUForRegion = out
                    Else
                        SetNewAUForRegion = "Не визначена"
                    End If
                    Exit Function
                End If
            End If
            ' At this point out already holds field 4, so the labelled parts are always appended
            ' after a space.
            If v(6) Is Nothing Then
            Else
                vNew = v(6).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    out = out & " " & "буд." & " " & v(6).ToString
                End If
            End If

            If v(7) Is Nothing Then
            Else
                vNew = v(7).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    out = out & " " & "корп." & " " & v(7).ToString
                End If
            End If

            If v(8) Is Nothing Then
            Else
                vNew = v(8).ToString.Replace("-", "").Trim
                If vNew.Length > 0 Then
                    out = out & " " & "кв." & " " & v(8).ToString
                End If
            End If
            If out.Length > 0 Then
                SetNewAUForRegion = out
            Else
                SetNewAUForRegion = "Не вдалось визначити"
            End If

        Catch
            SetNewAUForRegion = ""
        End Try

    End Function

    ''' <summary>
    ''' Splits the first three comma fields, each of which may hold pipe-separated values, and
    ''' regroups them by position. Example: "A|B,1|2,x" becomes "A,1,x|B,2,-". Any exception returns
    ''' "Empty".
    ''' </summary>
    Private Function SetPPForRegion(ByVal strIn As String) As String
        Try
            Dim c() As String = strIn.Split(",")
            ' Padding to 4 slots lets the first three fields be read even when the input has fewer
            ' commas.
            ReDim Preserve c(3)
            Dim topC As Int16
            Dim pup() As String
            Dim pucol() As String
            Dim ii As Int16

            For topC = 0 To 2
                ' In VB, a string compared with Nothing is also equal when it is empty, so both
                ' missing and empty fields become "-".
                If c(topC) = Nothing Then c(topC) = "-"
            Next
            pup = c(0).Split("|")
            ' The number of pipe-separated entries in field 0 sets how many groups are built; topp
            ' holds one string per group.
            topC = pup.Length - 1
            Dim topp() As String
            ReDim topp(topC)
            If pup.Length > 1 Then
                For topC = 0 To pup.Length - 1
                    For ii = 0 To 2
                        pucol = c(ii).Split("|")
                        ' Each field is cut or padded to the group count from field 0, so extra
                        ' entries in fields 1 and 2 are dropped and missing ones become "-".
                        ReDim Preserve pucol(pup.Length - 1)
                        For pIdx As Integer = 0 To pucol.Length - 1
                            If pucol(pIdx) = Nothing Then pucol(pIdx) = "-"
                        Next pIdx
                        ' topp entries start as Nothing, which VB's + treats as an empty string,
                        ' so each group builds up as "a,b,c,".
                        topp(topC) = topp(topC) + pucol(topC) + ","
                    Next
                Next
            Else
                For topC = 0 To 2
                    ' With no pipe in field 0, the single group is simply the three fields joined
                    ' by commas.
                    topp(0) = topp(0) + c(topC) + ","
                Next
            End If

            Dim retPP As String = ""

            For topC = 0 To topp.Length - 1
                ' Removes each group's trailing comma before the groups are joined with "|". The
                ' final Substring then removes the last "|".
                topp(topC) = topp(topC).Substring(0, topp(topC).Length - 1)
                retPP = retPP + topp(topC) + "|"
            Next

            SetPPForRegion = retPP.Substring(0, retPP.Length - 1)
        Catch
            SetPPForRegion = "Empty"
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Makes the registration card of parcel pId as a new Word document: the parcel's keys, then
    ''' each owner's, then each land part's, with the captions of lstInfo. Word is shown once the
    ''' card is written.
    ''' </summary>
    Private Sub CreateKart(ByVal pId As Integer)
        Try
            Dim aRow As DataRow, aRows() As DataRow
            Dim pRow As DataRow, pRows() As DataRow
            ' Each call starts a new Word instance through interop and adds a blank document to
            ' it.
            Dim wd As New Word.Application, wDoc As Word.Document
            ' If no parcel row has this id, the card has only the ДІЛЯНКА heading, but owners and
            ' parts are still looked up by parcel_id.
            pRows = mData.Tables("parcel").Select("id=" & pId)
            wDoc = wd.Documents.Add
            ' vbCr ends a paragraph in Word.
            With wDoc.Content
                .InsertAfter("РЕЄСТРАЦІЙНА КАРТКА" & vbCr)
                .InsertAfter("ДІЛЯНКА" & vbCr)
                For Each pRow In pRows
                    .InsertAfter("Повний кадастровий номер земельної ділянки (0 - ділянка приймається): " & pRow.Item("kk") & vbCr)
                    .InsertAfter("Код земельної ділянки (для ДЗК повинен містити 7 символів): " & pRow.Item("sc") & vbCr)
                    .InsertAfter("Кадастрова зона, до якої належить земельна ділянка: " & pRow.Item("zn") & vbCr)
                    .InsertAfter("Адреса земельної ділянки: " & pRow.Item("ad") & vbCr)
                    ' Unlike the text export, the area here keeps the culture's own decimal
                    ' separator.
                    .InsertAfter("Площа земельної ділянки: " & Format(pRow.Item("area") / 10000, "0.0000") & " га." & vbCr)
                    .InsertAfter("Цільове призначення земельної ділянки: " & pRow.Item("cp") & vbCr)
                    .InsertAfter("Форма власності: " & pRow.Item("pf") & vbCr)
                Next
                .InsertAfter("ВЛАСНИК" & vbCr)
                aRows = mData.Tables("ownship").Select("parcel_id=" & pId)
                For Each aRow In aRows
                    .InsertAfter("Назва власника: " & aRow.Item("nm") & vbCr)
                    .InsertAfter("Код власника: " & aRow.Item("kf") & vbCr)
                    .InsertAfter("Паспортні дані власника: " & aRow.Item("pp") & vbCr)
                    .InsertAfter("Адреса власника: " & aRow.Item("au") & vbCr)
                Next
                .InsertAfter("УГІДДЯ" & vbCr)
                aRows = mData.Tables("part").Select("parcel_id=" & pId)
                For Each aRow In aRows
                    .InsertAfter("Тип угіддя: " & aRow.Item("cn") & vbCr)
                    .InsertAfter("Площа угіддя: " & Format(aRow.Item("area") / 10000, "0.0000") & " га." & vbCr)
                Next
            End With
            ' Word becomes visible only after all paragraphs are inserted. An exception before
            ' this point shows its message in a MsgBox instead.
            wd.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Додаткова інформація")
        End Try
    End Sub

End Class
