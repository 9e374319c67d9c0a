Imports System.IO

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    Private Sub SaveFile(ByVal fPath As String)
        Dim bSetNewAddr As Boolean
        Dim sfile As FileStream
        Dim ni, nu, k As Integer 'ni - текущий номер изменения, nu - номер угодья на текущем участке
        Dim arrParcel(), arrOwner(), arrContour(), arrPkt(), arrPart() As DataRow
        Dim arrPN() As String 'массив значений номеров точе контура
        Dim i, j As Integer 'текущий номер точки контура
        Dim irowParcel, irowOwner, irowContour, irowPkt, irowPart As DataRow
        Dim fPathSm, ssc As String
        Dim sr As StreamWriter
        Dim parts() As String
        Dim arrX() As Double 'массив для значения х-координат
        Dim arrY() As Double 'массив для значения у-координат

        'определяем- нужно ли обрабатывать адреса
        If mData.Tables("parcel").Rows.Count > 0 Then
            ' The answer affects only the owner AU line. AD is always converted.
            If MsgBox("Обробляти адреси ?", MsgBoxStyle.YesNo, "Додаткова інформація") = MsgBoxResult.Yes Then bSetNewAddr = True Else bSetNewAddr = False
        Else
            ' With no parcels, nothing is created, including the companion file.
            MsgBox("Немає даних для запису", MsgBoxStyle.OkOnly, "Не мудруй...")
            Exit Sub
        End If

        'определяем имя файла sm (fPathSm), создаем его с помощью SaveFileSm(fPathSm)
        '------------------------
        fPathSm = fPath.Substring(0, fPath.Length - 4) + "_sm" + ".in4"
        '--------------------------
        ni = 0 : nu = 0

        'open file
        On Error GoTo CloseFile
        sfile = New FileStream(fPath, FileMode.Create)

        ' Only iCodePage = 1 selects DOS code page 866. Any other value writes Windows-1251.
        If iCodePage = 1 Then
            sr = New StreamWriter(sfile, System.Text.Encoding.GetEncoding(866))
        Else
            sr = New StreamWriter(sfile, System.Text.Encoding.GetEncoding(1251))
        End If

        'запись секция заголовка. 

        '-------------------
        arrParcel = mData.Tables("parcel").Select()

        'заголовочная секция
        sr.WriteLine("# Технология ТЕPPИТОPИЯ, кваpтал")
        sr.WriteLine("BL,BC=""10"",")
        sr.WriteLine("DS=""" + koatu + """" + ",")
        sr.WriteLine("SD=""" + sZone + """" + ",")
        sr.WriteLine("SZ=""га.""" + ",")
        sr.WriteLine("DT=""" + Now.ToShortDateString + """" + ",")

        For Each irowParcel In arrParcel
            'прибавляем счетчик участков
            ni = ni + 1
            'пишем номер участка
            sr.WriteLine("# Участок " + ni.ToString)
            'начинаем течение записи в файл
            ssc = CStr(irowParcel("sc"))
            ' A 7-character sc packs the quarter into the first 3 characters and the parcel number
            ' into the last 4. For "1230045", SC is "0045" and KV/KW is "123".
            If ssc.Length = 7 Then sr.WriteLine("SR,SC=""" + ssc.Substring(3, 4) + """" + ",") Else sr.WriteLine("SR,SC=""" & irowParcel("sc") & """" & ",")

            'выбираем владельца
            arrOwner = mData.Tables("ownship").Select("parcel_id=" & irowParcel("id"))
            For Each irowOwner In arrOwner
                'записываем имя владельца
                sr.WriteLine("NM=""" & irowOwner("nm") & """" & ",")
            Next
            'адрес
            ssc = irowParcel("ad")
            parts = ssc.Split(",")
            ReDim Preserve parts(5)
            For i = 0 To parts.Length - 1
                If parts(i) Is Nothing Then parts(i) = ""
            Next i

            ' The converted address goes to AD, and the raw value is kept in DA below.
            sr.WriteLine("AD=""" + SetNewADForRegion(CStr(irowParcel("ad"))) + """" + ",")
            sr.WriteLine("PF=""" & irowParcel("pf") & """" & ",")
            ' Area is in square metres and is written in hectares (SZ "га."). 25000 gives
            ' "2.5000". Format follows the current culture, so a comma separator is turned into a
            ' dot.
            sr.WriteLine("AS=" + Format(irowParcel("area") / 10000, "0.0000").Replace(",", ".") + ",")
            sr.WriteLine("PS=0.00,")
            sr.WriteLine("MS=0.0000,")
            sr.WriteLine("# Доп. информация")
            sr.WriteLine("DA=""" & irowParcel("ad") & """" & ",")
            sr.WriteLine("TX=""" & irowParcel("tx") & """" & ",")
            sr.WriteLine("KZ=""" & irowParcel("kz") & """" & ",")
            sr.WriteLine("CV=""" & irowParcel("cv") & """" & ",")
            sr.WriteLine("CP=""" & irowParcel("cp") & """" & ",")
            sr.WriteLine("LM=""" & irowParcel("lm") & """" & ",")
            sr.WriteLine("FL=""" & irowParcel("fl") & """" & ",")
            sr.WriteLine("KK=""" & irowParcel("kk") & """" & ",")
            sr.WriteLine("PZ=""" & irowParcel("pz") & """" & ",")
            sr.WriteLine("TD=""" & irowParcel("td") & """" & ",")
            sr.WriteLine("PV=""" & irowParcel("pv") & """" & ",")
            ssc = irowParcel("sc")
            ' KV and KW both get the first three characters, and only when sc is longer than 3.
            If ssc.Length > 3 Then
                sr.WriteLine("KV=""" + ssc.Substring(0, 3) + """" + ",")
                sr.WriteLine("KW=""" + ssc.Substring(0, 3) + """" + ",")
            End If

            sr.WriteLine("ZN=""" & irowParcel("zn") & """" & ",")
            For Each irowOwner In arrOwner
                sr.WriteLine("TV=""" & irowOwner("tv") & """" & ",")
                sr.WriteLine("FG=""" & irowOwner("fg") & """" & ",")
                sr.WriteLine("ED=""" & irowOwner("ed") & """" & ",")
                sr.WriteLine("NS=""" & irowOwner("ns") & """" & ",")
                sr.WriteLine("RS=""" & irowOwner("rs") & """" & ",")
                sr.WriteLine("PP=""" & irowOwner("pp") & """" & ",")
                sr.WriteLine("DN=""" & irowOwner("dn") & """" & ",")
                ssc = CStr(irowOwner("au"))
                parts = ssc.Split(",")
                ReDim Preserve parts(9)
                For i = 0 To parts.Length - 1
                    If parts(i) Is Nothing Then parts(i) = ""
                Next i
                If bSetNewAddr Then
                    sr.WriteLine("AU=""" + SetNewAUForRegion(CStr(irowOwner("au"))) + """" + ",")
                Else
                    sr.WriteLine("AU=""" & irowOwner("au") & """" & ",")
                End If


                ' UA always holds the unconverted owner address, whatever AU received.
                sr.WriteLine("UA=""" & irowOwner("au") & """" & ",")
                sr.WriteLine("GR=""" & irowOwner("gr") & """" & ",")
                sr.WriteLine("KF=""" & irowOwner("kf") & """" & ",")
            Next

            'выбираем коллекцию точек пространственных данных (границ участка)
            arrContour = mData.Tables("point").Select("obj_id=" & irowParcel("id") & " And obj_type=1")
            'начинаем писать в файл секцию границ участка
            'получаем из коллекции элементы точек контура
            j = 0
            ReDim arrX(-1), arrY(-1), arrPN(-1)
            For Each irowContour In arrContour
                'получаем указатель на элемент пкт в БД. Всегда он будет один
                arrPkt = mData.Tables("pkt").Select("id=" & irowContour("point_id"))
                For Each irowPkt In arrPkt
                    'добавляем запись в коллекции данных +1 строку
                    ReDim Preserve arrX(j), arrY(j), arrPN(j)
                    arrX(j) = irowPkt("x") : arrY(j) = irowPkt("y") : arrPN(j) = irowPkt("pn")
                    'увеличиваем счетчик точек
                    j = j + 1
                Next
            Next
            'начинаем записывать в файл границы участка
            For k = 0 To arrX.Length - 2
                sr.WriteLine("N=" + (k + 1).ToString + ",NP=" + """" + arrPN(k) + """" + ",X=" + Format(arrX(k), "0.00").Replace(",", ".") + ",Y=" + Format(arrY(k), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00,")
            Next
            j = arrX.Length - 1
            If j >= 0 Then sr.WriteLine("N=" + (j + 1).ToString + ",NP=" + """" + arrPN(j) + """" + ",X=" + Format(arrX(j), "0.00").Replace(",", ".") + ",Y=" + Format(arrY(j), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00")

            '-----
            'выбираем коллекцию частей участка
            arrPart = mData.Tables("part").Select("parcel_id=" & irowParcel("id"))
            ' Land-use numbering restarts for each parcel. The heading carries both counters, so
            ' part 2 of parcel 3 reads "# Угодие 2(3)".
            nu = 0
            'сгружаем в х\м - области
            For Each irowPart In arrPart
                'добавляем счетчик угодий
                nu = nu + 1
                sr.WriteLine("# Угодие " + nu.ToString + "(" + ni.ToString + ")")
                sr.WriteLine("CL,CI=1,LC=""1"",")
                sr.WriteLine("CN=""" & irowPart("cn") & """" & ",")
                sr.WriteLine("AL=" + Format(irowPart("area") / 10000, "0.0000").Replace(",", ".") + ",")
                sr.WriteLine("PL=0.00,")
                sr.WriteLine("ML=0.0000,")

                'выбираем коллекцию точек пространственных данных (контура угодья)
                arrContour = mData.Tables("point").Select("obj_id=" & irowPart("id") & " And obj_type=2")
                'получаем из коллекции элементы точек контура
                j = 0
                ' Empties the buffers so points from the previous contour are not carried into this
                ' one, and a contour without points gets no point lines. ReDim Preserve below then
                ' grows them one point at a time.
                ReDim arrX(-1), arrY(-1), arrPN(-1)
                For Each irowContour In arrContour
                    'получаем указатель на элемент пкт в БД. Всегда он будет один
                    arrPkt = mData.Tables("pkt").Select("id=" & irowContour("point_id"))
                    For Each irowPkt In arrPkt
                        'добавляем запись в коллекции данных +1 строку
                        ReDim Preserve arrX(j), arrY(j), arrPN(j)
                        arrX(j) = irowPkt("x") : arrY(j) = irowPkt("y") : arrPN(j) = irowPkt("pn")
                        'увеличиваем счетчик точек
                        j = j + 1
                    Next
                Next
                'начинаем записывать в файл границы контура
                For k = 0 To arrX.Length - 2
                    sr.WriteLine("N=" + (k + 1).ToString + ",NP=" + """" + arrPN(k) + """" + ",X=" + Format(arrX(k), "0.00").Replace(",", ".") + ",Y=" + Format(arrY(k), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00,")
                Next
                j = arrX.Length - 1
                If j >= 0 Then sr.WriteLine("N=" + (j + 1).ToString + ",NP=" + """" + arrPN(j) + """" + ",X=" + Format(arrX(j), "0.00").Replace(",", ".") + ",Y=" + Format(arrY(j), "0.00").Replace(",", ".") + ",MX=0.00,MY=0.00")

            Next
        Next
        'закрытие файла
        sr.Close()
        sfile.Close()

        'запись файла file_sm
        SaveFileSm(fPathSm)
        Exit Sub
CloseFile:
        ' A failed write still closes the file, and the error goes on to the caller.
        If Not sfile Is Nothing Then sfile.Close()
        Throw Err.GetException()
    End Sub
End Class
