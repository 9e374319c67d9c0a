Public Class EditTests
    ''' <summary>The sample opened, parcel 0010045 selected (view Район when district).</summary>
    Private Shared Sub Load(ByVal f As frmMain, Optional ByVal district As Boolean = False)
        f.Show()
        FileTests.Open(f, "a_mode2_dzk.in4")
        If district Then
            f.tbReg.Pushed = True
            Raise(f.tbInfo, "OnButtonClick", New ToolBarButtonClickEventArgs(f.tbReg))
        End If
        f.lstDil.Items(0).Selected = True
    End Sub

    ''' <summary>The info row of that key, selected.</summary>
    Private Shared Function Row(ByVal f As frmMain, ByVal key As String) As ListViewItem
        For Each it As ListViewItem In f.lstInfo.Items
            If CStr(it.Tag).EndsWith(key) Then
                f.lstInfo.SelectedItems.Clear()
                it.Selected = True
                Return it
            End If
        Next
        Return Nothing
    End Function

    Private Shared Function Text(ByVal d As Form, ByVal name As String) As String
        Return Ui.Find(d, name).Text
    End Function

    ' J23: a double-click on TX opens the text dialog with the value; OK and Yes write it back.
    <Fact>
    Public Sub DoubleClickEditsTextKey()
        Using f As New frmMain
            Load(f)
            Row(f, "tx")
            Dim shown As String = ""
            Ui.Answer(Sub() Raise(f.lstInfo, "OnDoubleClick", EventArgs.Empty),
                      Ui.Fill(Sub(d)
                                       shown = Text(d, "tVal")
                                       Ui.Find(d, "tVal").Text = "Рілля"
                                   End Sub, "bOk"), Ui.Click("Yes"))
            Assert.Equal("Рілля та сіножаті", shown)
            Assert.Equal("Рілля", Row(f, "tx").SubItems(1).Text)
            Assert.Equal("Рілля", f.mData.Tables("parcel").Rows(0)("tx"))
        End Using
    End Sub

    ' Each dialog kind opens filled from the value, and OK writes the fields back to the row of
    ' its table and to the list: DopInfoLib editors of a parcel (TM, LS, LE, SL, LM, PZ, EV) and an
    ' owner (PP), PV's own branch, frmTD, and in the Район view frmPidst, frmSvid and frmPasp. A
    ' decimal comma is written as a point and a comma in text as a space, so the fields keep their
    ' places.
    <Theory>
    <InlineData(False, "tm", "tDate=18/10/1999", "tEval=1000,5;tPib=Петренко,П.", "", "parcel", "Н,18/10/1999,1000.5,Петренко П.")>
    <InlineData(False, "ls", "tTermin=-", "tTermin=1,5", "", "parcel", "1.1,З,1.5,18/10/1999,-,-")>
    <InlineData(False, "le", "tArea=-", "tRisDate=01/02/2003;tRegDate=01/02/2003;tArea=1,5;tEval=1200,50", "", "parcel", "Іваненко Іван Іванович,2345678901,-,01/02/2003,-,01/02/2003,-,кв.м,1.5,1200.50,-,-,-")>
    <InlineData(False, "sl", "tArea=-", "tRegDate=01/02/2003;tRegNum=12,3;tArea=0,5;tEval=10,5", "", "parcel", "Іваненко Іван Іванович,2345678901,01/02/2003,12 3,кв.м,0.5,10.5,-,-,-")>
    <InlineData(False, "lm", "tEval=-", "tEval=250,75", "", "parcel", "-,П,Д,18/10/1999,-,-,250.75")>
    <InlineData(False, "pz", "tSes=125", "tSes=12,5;tNumBl=Б,1", "", "parcel", "РВ,15/03/2007,12 5,Б 1")>
    <InlineData(False, "ev", "tRegNum=-", "tRegNum=12,3;tPart=0,5", "", "parcel", "З,-,12 3,З,0.5,-,-")>
    <InlineData(False, "pv", "tKode=В", "tStrok=5", "", "parcel", "В,5")>
    <InlineData(False, "pp", "tStart=804,ПВ,СН 123456", "tNum=АБ 1", "bAdd", "ownship", "804|804,ПВ|-,СН 123456|АБ 1")>
    <InlineData(False, "td", "tDate=20.02.2007", "tOrgan=РВЗР;tVuk=Іванов", "", "parcel", "ДР,20.02.2007,РВЗР,Іванов")>
    <InlineData(True, "pz", "tRadaKode=РВ", "tRadaKode=3221410100;tRType=Р;tDate=01/02/2003;tNum=5,1;tSes=2;tSkl=24", "", "parcel", "3221410100,Р,01/02/2003,5 1,2,24")>
    <InlineData(True, "rs", "tNum=-", "tNum=R1;tDate=01/02/2003;tWho=РДА", "", "ownship", "R1,01/02/2003,РДА")>
    <InlineData(True, "pp", "tSer=ПВ", "tPType=У;tSer=СН;tNum=1;tWho=РВ;tDate=01/02/2003", "bAdd", "ownship", "804,ПВ,СН 123456|У,СН,1,РВ,01/02/2003")>
    Public Sub DialogWritesBack(ByVal district As Boolean, ByVal key As String, ByVal shown As String, ByVal fields As String,
                                ByVal add As String, ByVal table As String, ByVal expected As String)
        Using f As New frmMain
            Load(f, district)
            Row(f, key)
            Dim seen As String = ""
            Ui.Answer(Sub() Raise(f.lstInfo, "OnDoubleClick", EventArgs.Empty),
                      Sub(d)
                          seen = shown.Split("="c)(0) & "=" & Text(d, shown.Split("="c)(0))
                          For Each kv As String In fields.Split(";"c)
                              Ui.Find(d, kv.Split("="c)(0)).Text = kv.Split("="c)(1)
                          Next
                          If add <> "" Then Ui.Click(add)(d)
                          Ui.Click("bOk")(d)
                      End Sub)
            Assert.Equal(shown, seen)
            Assert.Equal(expected, Row(f, key).SubItems(1).Text)
            Assert.Equal(expected, f.mData.Tables(table).Rows(0)(key))
        End Using
    End Sub

    ' Issue 3: Редагувати on PF (parcel) or CN (part) lists the classifier with the current code
    ' selected; the pick is written to the parcel or the part.
    <Theory>
    <InlineData("pf", "100", "200", "parcel", "200,Державна")>
    <InlineData("cn", "5", "8", "part", "8,сади")>
    Public Sub ClassifierPickIsWritten(ByVal key As String, ByVal current As String, ByVal pick As String,
                                       ByVal table As String, ByVal expected As String)
        Using f As New frmMain
            Load(f)
            Row(f, key)
            Dim selected As String = ""
            Ui.Answer(Sub() f.cMnuEdit.PerformClick(),
                      Ui.Fill(Sub(d)
                                       Dim lst As ListView = CType(Ui.Find(d, "lstKls"), ListView)
                                       selected = lst.SelectedItems(0).Text
                                       lst.SelectedItems.Clear()
                                       lst.FindItemWithText(pick).Selected = True
                                   End Sub, "bOk"))
            Assert.Equal(current, selected)
            Assert.Equal(expected, Row(f, key).SubItems(1).Text)
            Assert.Equal(expected, f.mData.Tables(table).Rows(0)(key))
        End Using
    End Sub

    ' Редагувати, or the toolbar's edit button, on two rows selected together (the owner's NM and
    ' NS, Район view) writes each value into the owner row, each dialog under its own row's comment.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub EditMenuWritesEachSelectedRow(ByVal toolbar As Boolean)
        Using f As New frmMain
            Load(f, True)
            Dim ns As ListViewItem = Row(f, "ns")
            Row(f, "nm")
            ns.Selected = True
            Dim label As String = ""
            Ui.Answer(Sub()
                          If toolbar Then Raise(f.tbInfo, "OnButtonClick", New ToolBarButtonClickEventArgs(f.bEditInfo)) Else f.cMnuEdit.PerformClick()
                      End Sub,
                      Ui.Fill(Sub(d) Ui.Find(d, "tVal").Text = "Петренко Петро", "bOk"), Ui.Click("Yes"),
                      Ui.Fill(Sub(d)
                                  label = Ui.Find(d, "Label1").Text
                                  Ui.Find(d, "tVal").Text = "ПП"
                              End Sub, "bOk"), Ui.Click("Yes"))
            Assert.Equal({"Петренко Петро", "ПП"}, {f.mData.Tables("ownship").Rows(0)("nm"), f.mData.Tables("ownship").Rows(0)("ns")})
            Assert.Equal(ns.SubItems(2).Text, label)
        End Using
    End Sub

    ' The toolbar's edit button on an owner's KF: the owner row, its DN and field 1 of the
    ' parcel's LE follow.
    <Fact>
    Public Sub OwnerCodeUpdatesBirthDateAndLease()
        Using f As New frmMain
            Load(f)
            Row(f, "kf")
            Ui.Answer(Sub() Raise(f.tbInfo, "OnButtonClick", New ToolBarButtonClickEventArgs(f.bEditInfo)),
                      Ui.Fill(Sub(d) Ui.Find(d, "tVal").Text = "1111111111", "bOk"), Ui.Click("Yes"))
            Assert.Equal("1111111111", f.mData.Tables("ownship").Rows(0)("kf"))
            Assert.Equal("03/06/1930", f.mData.Tables("ownship").Rows(0)("dn"))
            Assert.Equal("1111111111", CStr(f.mData.Tables("parcel").Rows(0)("le")).Split(","c)(1))
            Assert.Equal(f.mData.Tables("parcel").Rows(0)("le"), Row(f, "le").SubItems(1).Text)
        End Using
    End Sub

    ' Editing an owner's address in frmAU (Редагувати, then Додати) keeps the dots of the settlement
    ' and street abbreviations.
    <Fact>
    Public Sub AddressEditKeepsAbbreviationDots()
        Using f As New frmMain
            Load(f)
            Row(f, "au")
            Ui.Answer(Sub() Raise(f.lstInfo, "OnDoubleClick", EventArgs.Empty),
                      Sub(d)
                          CType(Ui.Find(d, "lstVal"), ListView).Items(0).Selected = True
                          Ui.Click("bEdit")(d)
                          Ui.Click("bAdd")(d)
                          Ui.Click("bOk")(d)
                      End Sub)
            Assert.Equal("804,-,Київська,Васильківський,с. Мала Вільшанка,вул. Шевченка,12,-,-", f.mData.Tables("ownship").Rows(0)("au"))
        End Using
    End Sub

    ' Cancel leaves the value in a DopInfoLib editor, the classifier list and the text dialog.
    <Fact>
    Public Sub CancelKeepsValue()
        Using f As New frmMain
            Load(f)
            For Each k As String() In {({"tm", "tEval", "Button1"}), ({"pf", "lstKls", "bNo"}), ({"tx", "tVal", "bNo"})}
                Dim before As String = Row(f, k(0)).SubItems(1).Text
                Ui.Answer(Sub() Raise(f.lstInfo, "OnDoubleClick", EventArgs.Empty),
                          Ui.Fill(Sub(d) Ui.Find(d, k(1)).Text = "9", k(2)))
                Assert.Equal(before, Row(f, k(0)).SubItems(1).Text)
                Assert.Equal(before, f.mData.Tables("parcel").Rows(0)(k(0)))
            Next
        End Using
    End Sub

    ' J34: Cancel keeps the point, and so does Cancel after a Y that is no number, which the dialog
    ' reports and stays open for; a new X, confirmed, goes into the point and the list, and the
    ' parcel's area is recomputed (point 2 moved 100 m east: 2.0 ha becomes 3.0 ha).
    <Fact>
    Public Sub EditPointRecomputesArea()
        Using f As New frmMain
            Load(f)
            f.lstKoord.Items(1).Selected = True
            Ui.Answer(Sub() Raise(f.lstKoord, "OnDoubleClick", EventArgs.Empty), Ui.Click("Button1"))
            Ui.Answer(Sub() Raise(f.lstKoord, "OnDoubleClick", EventArgs.Empty),
                      Sub(d)
                          Ui.Find(d, "tX").Text = "541200"
                          Ui.Find(d, "tY").Text = "y"
                          Ui.Click("bOk")(d)
                          d.BeginInvoke(Sub() Ui.Click("Button1")(d))
                      End Sub, Ui.Click("OK"))
            Assert.Equal("541100", f.lstKoord.Items(1).SubItems(1).Text)
            Assert.Equal(20000, CDbl(f.mData.Tables("parcel").Rows(0)("area")), 3)
            Ui.Answer(Sub() Raise(f.lstKoord, "OnDoubleClick", EventArgs.Empty),
                      Ui.Fill(Sub(d) Ui.Find(d, "tX").Text = "541200", "bOk"), Ui.Click("Yes"))
            Assert.Equal("541200", f.lstKoord.Items(1).SubItems(1).Text)
            Assert.Equal(541200, CDbl(f.mData.Tables("pkt").Select("id=" & CStr(f.lstKoord.Items(1).Tag))(0)("x")), 3)
            Assert.Equal(30000, CDbl(f.mData.Tables("parcel").Rows(0)("area")), 3)
        End Using
    End Sub
End Class
