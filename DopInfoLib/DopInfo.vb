''' <summary>
''' Holds a set of comma-separated text records, each with its own field layout, plus an X/Y
''' coordinate pair, and lets the user edit each one in a modal dialog. Each Edit method splits the
''' incoming string, pads it to a fixed field count, prefills the matching form and shows it over
''' the given parent form. When the dialog closes, the method copies the shared sValue into the
''' matching property. The stored result is therefore whatever the dialog left in sValue, not strIn.
''' frmAD, for example, sets sValue to the rebuilt string on OK and to an empty string on load or on
''' Button1. Coordinates come back the same way through nx and ny.
''' </summary>
Public Class DopInfo
    ''' <summary>
    ''' Each string holds one record in the comma-separated form last returned by a dialog, and
    ''' stays Nothing until its property is set.
    ''' </summary>
    Dim sLM, sLS, sLE, sSL, sUgdKey As String
    Dim sAU, sPV, sPZ, sTM, sPP, sAD, sEV, sTV As String
    Dim dX As Double
    Dim dY As Double

    ''' <summary>
    ''' These properties are declared without a type, so they take and return Object. Assigning to
    ''' currentX or currentY converts the value to Double, and the other setters convert it to
    ''' String.
    ''' </summary>
    Property currentX()
        Get
            Return dX
        End Get
        Set(ByVal value)
            dX = value
        End Set
    End Property
    Property currentY()
        Get
            Return dY
        End Get
        Set(ByVal value)
            dY = value
        End Set
    End Property
#Region "Значение доп информации"
    Property AD()
        Get
            Return sAD
        End Get
        Set(ByVal value)
            sAD = value
        End Set
    End Property
    Property TV()
        Get
            Return sTV
        End Get
        Set(ByVal value)
            sTV = value
        End Set
    End Property
    Property EV()
        Get
            Return sEV
        End Get
        Set(ByVal value)
            sEV = value
        End Set
    End Property
    Property PV()
        Get
            Return sPV
        End Get
        Set(ByVal value)
            sPV = value
        End Set
    End Property
    Property PP()
        Get
            Return sPP
        End Get
        Set(ByVal value)
            sPP = value
        End Set
    End Property

    Property TM()
        Get
            Return sTM
        End Get
        Set(ByVal value)
            sTM = value
        End Set
    End Property
    Property PZ()
        Get
            Return sPZ
        End Get
        Set(ByVal value)
            sPZ = value
        End Set
    End Property
    Property LM()
        Get
            Return sLM
        End Get
        Set(ByVal value)
            sLM = value
        End Set
    End Property
    Property AU()
        Get
            Return sAU
        End Get
        Set(ByVal value)
            sAU = value
        End Set
    End Property
    Property UGDKEY()
        Get
            Return sUgdKey
        End Get
        Set(ByVal value)
            sUgdKey = value
        End Set
    End Property

    Property LS()
        Get
            Return sLS
        End Get
        Set(ByVal value)
            sLS = value
        End Set
    End Property

    Property LE()
        Get
            Return sLE
        End Get
        Set(ByVal value)
            sLE = value
        End Set
    End Property
    Property SL()
        Get
            Return sSL
        End Get
        Set(ByVal value)
            sSL = value
        End Set
    End Property

#End Region

#Region "Редактирование доп информации"
    ''' <summary>
    ''' Prefills the form only when the input has exactly seven comma fields; otherwise the dialog
    ''' opens with its default controls. Field 1 equal to "П" checks Post and anything else checks
    ''' Strok. Field 2 equal to "Д" checks Dog and anything else checks Sud.
    ''' </summary>
    Sub EditLM(ByVal strIn As String, ByVal mFrm As Form)
        Dim fLM As New frmLM
        Dim strBuf As String() = strIn.Split(",")

        If strBuf.Length = 7 Then
            fLM.tKode.Text = strBuf(0) ' Код
            If strBuf(1) = "П" Then 'Постановление или нет
                fLM.Post.Checked = True
            Else
                fLM.Strok.Checked = True
            End If
            If strBuf(2) = "Д" Then
                fLM.Dog.Checked = True
            Else
                fLM.Sud.Checked = True
            End If
            fLM.tDate.Text = strBuf(3) ' Дата
            fLM.tRegNum.Text = strBuf(4) ' Номер регистрации
            fLM.tIdent.Text = strBuf(5) ' Идентификатор
            fLM.tEval.Text = strBuf(6) ' Оценка

        End If
        ' ShowDialog blocks until the form closes, so the next line reads whatever the form left
        ' in sValue. A form that never sets it leaves the value from an earlier edit.
        fLM.ShowDialog(mFrm)
        LM = sValue
    End Sub
    ''' <summary>
    ''' Prefill happens only when the input has exactly two comma fields.
    ''' </summary>
    Sub EditPV(ByVal strIn As String, ByVal mFrm As Form)
        Dim fPV As New frmPV
        Dim strBuf As String() = strIn.Split(",")

        If strBuf.Length = 2 Then
            fPV.tKode.Text = strBuf(0)

            fPV.tStrok.Text = strBuf(1)

        End If
        fPV.ShowDialog(mFrm)
        PV = sValue
    End Sub

    Sub EditAD(ByVal strIn As String, ByVal mFrm As Form)
        Dim fAD As New frmAD
        Dim strBuf As String() = strIn.Split(",")

        ' Resizes the array to six elements, so indexes 0 to 4 exist for a short input, with
        ' missing parts left as Nothing; fields past the sixth are dropped.
        If strBuf.Length <> 5 Then
            ReDim Preserve strBuf(5)
        End If
        ' The whole original string is shown next to its split parts.
        fAD.tAD.Text = strIn
        fAD.tNp.Text = strBuf(0)
        fAD.tRName.Text = strBuf(1)
        fAD.tHouse.Text = strBuf(2)
        fAD.tKorp.Text = strBuf(3)
        fAD.tRoom.Text = strBuf(4)

        fAD.ShowDialog(mFrm)
        AD = sValue
    End Sub


    Sub EditPP(ByVal strIn As String, ByVal mFrm As Form)

        Dim fPP As New frmPP
        Dim strBuf As String()
        Dim stTmp(), res(), strVal() As String
        Dim I As Int16
        Dim J As Int16

        Dim lvwNew As ListViewItem

        strBuf = strIn.Split(",")
        ' Pads the array to four elements. The loop then turns each of the first three fields into
        ' "-" when it is missing or empty, because in VB comparing a String with Nothing is also
        ' true for an empty string.
        ReDim Preserve strBuf(3)

        For I = 0 To 2
            If strBuf(I) = Nothing Then
                strBuf(I) = "-"
            End If
        Next
        ' Splitting the first field on "|" sets how many list rows are built, and each row takes
        ' the I-th "|" piece of all three fields. For "A|B,1|2,x" the rows become "A,1,x" and
        ' "B,2,-", because the third field has one piece and its padded slot is filled with "-".
        stTmp = strBuf(0).Split("|")
        ReDim res(stTmp.Length - 1)
        If stTmp.Length > 1 Then
            For I = 0 To stTmp.Length - 1
                For J = 0 To 2 ' 2- 3 values
                    strVal = strBuf(J).Split("|")
                    ReDim Preserve strVal(stTmp.Length - 1)
                    For K As Int16 = 0 To strVal.Length - 1
                        If strVal(K) = Nothing Then
                            strVal(K) = "-"
                        End If
                    Next
                    res(I) &= strVal(I) & ","

                Next
            Next
        Else
            ' With no "|" in the first field, the three fields form the single row unchanged.
            For I = 0 To 2 ' 2- 3 values
                res(0) &= strBuf(I) & ","
            Next
        End If
        For J = 0 To res.Length - 1
            ' Drops the trailing comma left by the joining loops.
            res(J) = res(J).Substring(0, res(J).Length - 1)

            lvwNew = New ListViewItem
            lvwNew.Text = res(J)
            fPP.lstVal.Items.Add(lvwNew)
        Next
        fPP.tStart.Text = strIn 'стороны и дата

        fPP.ShowDialog(mFrm)
        PP = sValue
    End Sub
    Sub EditPZ(ByVal strIn As String, ByVal mFrm As Form)
        Dim fPZ As New frmPZ
        Dim strBuf As String() = strIn.Split(",")

        ' Pads the array to five elements so indexes 0 to 3 exist even for a short input; fields
        ' past the fifth are dropped.
        ReDim Preserve strBuf(4)

        fPZ.tKode.Text = strBuf(0)
        fPZ.tDate.Text = strBuf(1)
        fPZ.tSes.Text = strBuf(2)
        fPZ.tNumBl.Text = strBuf(3)


        fPZ.ShowDialog(mFrm)
        PZ = sValue
    End Sub
    Sub EditTM(ByVal strIn As String, ByVal mFrm As Form)
        Dim fTM As New frmTM
        Dim strBuf As String() = strIn.Split(",")

        ' With anything other than four fields, the array is padded to five and no radio button is
        ' set here. With exactly four, "Е" checks t2 and any other first field checks t1.
        If strBuf.Length <> 4 Then
            ReDim Preserve strBuf(4)
        Else
            If strBuf(0) = "Н" Then
                fTM.t1.Checked = True
            ElseIf strBuf(0) = "Е" Then
                fTM.t2.Checked = True
            Else
                fTM.t1.Checked = True
            End If
        End If
        fTM.tDate.Text = strBuf(1)
        fTM.tEval.Text = strBuf(2)
        fTM.tPib.Text = strBuf(3)
        fTM.ShowDialog(mFrm)
        TM = sValue
    End Sub
    Sub EditEV(ByVal strIn As String, ByVal mFrm As Form)
        Dim fEV As New frmEV()
        Dim strBuf As String()

        ' Any exception during the prefill is swallowed, so the dialog still opens with whatever
        ' was filled before the failure.
        Try
            strBuf = strIn.Split(",")
            ' Pads the array to eight elements and replaces missing or empty ones with "-". Field
            ' 0 equal to "Р" checks pt2 and field 3 equal to "М" checks pr2; otherwise pt1 and pr1
            ' are checked.
            ReDim Preserve strBuf(7)
            For K As Int16 = 0 To strBuf.Length - 1
                If strBuf(K) = Nothing Then
                    strBuf(K) = "-"
                End If
            Next
            If strBuf(0) = "Р" Then
                fEV.pt2.Checked = True
            Else
                fEV.pt1.Checked = True
            End If

            If strBuf(3) = "М" Then
                fEV.pr2.Checked = True
            Else
                fEV.pr1.Checked = True
            End If
            fEV.tRegtDate.Text = strBuf(1)
            fEV.tRegNum.Text = strBuf(2)
            fEV.tPart.Text = strBuf(4)
            fEV.tStartDate.Text = strBuf(5)
            fEV.tEndDate.Text = strBuf(6)
        Catch ex As Exception

        End Try
        fEV.ShowDialog(mFrm)
        EV = sValue
    End Sub
    Sub EditLS(ByVal strIn As String, ByVal mFrm As Form)
        Dim fLS As New frmLS
        Dim strBuf As String()
        Dim stTmp() As String
        Dim strItem As String
        Dim lvwNew As ListViewItem


        Try
            strBuf = strIn.Split(",")
            ' Padding to seven elements makes indexes 0 to 5 safe to read for any input.
            ReDim Preserve strBuf(6)
            ' Each "|" piece of the first field becomes one list row, so a first field of "a|b"
            ' gives two rows.
            stTmp = strBuf(0).Split("|")

            fLS.lstVal.Items.Clear()
            For Each strItem In stTmp
                lvwNew = New ListViewItem
                lvwNew.Text = strItem
                fLS.lstVal.Items.Add(lvwNew)
            Next
            If strBuf.Length = 7 Then
                fLS.tKode.Text = strBuf(0).ToString
                If strBuf(1) = "З" Then
                    fLS.Zakon.Checked = True
                Else
                    fLS.Dog.Checked = True
                End If
                fLS.tTermin.Text = strBuf(2).ToString
                fLS.tDate.Text = strBuf(3).ToString
                fLS.tNum.Text = strBuf(4).ToString
                fLS.tIdent.Text = strBuf(5).ToString

            End If
        Catch ex As Exception

        End Try
        fLS.ShowDialog(mFrm)
        LS = sValue
    End Sub
    Sub EditLE(ByVal strIn As String, ByVal mFrm As Form)
        Dim fLE As New frmLE
        Dim strBuf As String()
        Dim I As Int16

        strBuf = strIn.Split(",")
        ' Pads the array to fourteen elements and puts "-" in indexes 0 to 12 when they are
        ' missing or empty. Index 7 holds the area unit and index 8 the area.
        ReDim Preserve strBuf(13)

        For I = 0 To 12
            If strBuf(I) = Nothing Then
                strBuf(I) = "-"
            End If
        Next
        fLE.tUser.Text = strBuf(0)
        fLE.tUserKode.Text = strBuf(1)
        fLE.tRisType.Text = strBuf(2)
        fLE.tRisDate.Text = strBuf(3)
        fLE.tRisNum.Text = strBuf(4)
        fLE.tRegDate.Text = strBuf(5)
        fLE.tRegNum.Text = strBuf(6)
        ' Exactly one of the two unit radio buttons ends up checked. rGa is checked when the unit
        ' text is "га.", and rKvm for anything else, including "-".
        fLE.rGa.Checked = GetAreaUnit(strBuf(7))
        fLE.rKvm.Checked = Not fLE.rGa.Checked
        fLE.tArea.Text = strBuf(8)
        fLE.tEval.Text = strBuf(9)
        fLE.tEvalN.Text = strBuf(10)
        fLE.tEvalV.Text = strBuf(11)
        fLE.tEvalI.Text = strBuf(12)
        fLE.ShowDialog(mFrm)
        LE = sValue
    End Sub

    Sub EditSL(ByVal strIn As String, ByVal mFrm As Form)
        Dim fSL As New frmSL
        Dim strBuf As String()
        Dim I As Int16

        strBuf = strIn.Split(",")
        ' Uses the same scheme as EditLE, with eleven elements, the unit at index 4 and the area
        ' at index 5.
        ReDim Preserve strBuf(10)
        For I = 0 To 9
            If strBuf(I) = Nothing Then
                strBuf(I) = "-"
            End If
        Next
        fSL.tUser.Text = strBuf(0)
        fSL.tUserKode.Text = strBuf(1)
        fSL.tRegDate.Text = strBuf(2)
        fSL.tRegNum.Text = strBuf(3)
        fSL.rGa.Checked = GetAreaUnit(strBuf(4))
        fSL.rKvm.Checked = Not fSL.rGa.Checked
        fSL.tArea.Text = strBuf(5)
        fSL.tEval.Text = strBuf(6)
        fSL.tEvalN.Text = strBuf(7)
        fSL.tEvalV.Text = strBuf(8)
        fSL.tEvalI.Text = strBuf(9)

        fSL.ShowDialog(mFrm)
        SL = sValue

    End Sub
    ''' <summary>
    ''' Returns True only for the exact text "га."; a change in case or spacing, or a missing dot,
    ''' gives False.
    ''' </summary>
    Private Function GetAreaUnit(ByVal un As String) As Boolean
        GetAreaUnit = False
        If un = "га." Then
            GetAreaUnit = True
        End If
    End Function
    Sub EditTV(ByVal strIn As String, ByVal mFrm As Form)

        Dim fTV As New frmTV
        Dim I As Int16
        Dim stTmp() As String
        Dim lvwNew As ListViewItem

        ' Each "|"-separated piece becomes a list row. An input without "|" yields one row holding
        ' the whole string, and an empty input yields one empty row.
        stTmp = strIn.Split("|")

        If stTmp.Length > 1 Then
            For I = 0 To stTmp.Length - 1
                lvwNew = New ListViewItem
                lvwNew.Text = stTmp(I)
                fTV.lstVal.Items.Add(lvwNew)
            Next
        Else
            lvwNew = New ListViewItem
            lvwNew.Text = stTmp(0)
            fTV.lstVal.Items.Add(lvwNew)
        End If

        fTV.ShowDialog(mFrm)
        TV = sValue

    End Sub

    Sub EditKoordinates(ByVal oldX As Double, ByVal oldY As Double, ByVal mFrm As Form)
        'ПОДГОТОВКА ФОРМЫ ДИАЛОГА
        Dim f As New frmEditKoord

        ' Both the old and new coordinate pairs start at the old values, so if the dialog leaves
        ' nx and ny untouched, the current position comes back unchanged.
        ddx = oldX
        ddy = oldY
        nx = oldX
        ny = oldY

        f.tX.Text = oldX.ToString
        f.tY.Text = oldY.ToString

        f.ShowDialog(mFrm)

        'ВОЗВРАТ РЕЗУЛЬТАТОВ
        currentX = nx
        currentY = ny

    End Sub
    ''' <summary>
    ''' Uses the same row-building scheme as EditPP, but over nine comma fields. The "|" count of
    ''' the first field sets the row count, and each row joins the matching piece of fields 0 to 8,
    ''' with "-" for a missing or empty piece.
    ''' </summary>
    Sub EditAU(ByVal strIn As String, ByVal mFrm As Form)
        Dim f As New frmAU
        Dim strBuf As String()
        Dim stTmp(), res(), strVal() As String
        Dim I As Int16
        Dim J As Int16
        Dim lvwNew As ListViewItem

        strBuf = strIn.Split(",")
        ' Pads the array to ten elements so indexes 0 to 8 can be read even when the input has
        ' fewer fields.
        ReDim Preserve strBuf(9)

        For I = 0 To 8
            If strBuf(I) = Nothing Then
                strBuf(I) = "-"
            End If
        Next
        stTmp = strBuf(0).Split("|")
        ReDim res(stTmp.Length - 1)
        If stTmp.Length > 1 Then
            For I = 0 To stTmp.Length - 1
                For J = 0 To 8
                    strVal = strBuf(J).Split("|")
                    ReDim Preserve strVal(stTmp.Length - 1)
                    For K As Int16 = 0 To strVal.Length - 1
                        If strVal(K) = Nothing Then
                            strVal(K) = "-"
                        End If
                    Next
                    res(I) &= strVal(I) & ","

                Next
            Next
        Else
            For I = 0 To 8
                res(0) &= strBuf(I) & ","
            Next
        End If
        For J = 0 To res.Length - 1
            res(J) = res(J).Substring(0, res(J).Length - 1)

            lvwNew = New ListViewItem
            lvwNew.Text = res(J)
            f.lstVal.Items.Add(lvwNew)
        Next
        ' The list shows the split rows, while tAU keeps the untouched input.
        f.tAU.Text = strIn 'владелец

        f.ShowDialog(mFrm)
        AU = sValue


    End Sub

#End Region

End Class
