Public Class MainWindowTests
    ' Opens the ДЗК sample and clicks one parcel in lstDil.
    Private Shared Function Opened(Optional ByVal index As Integer = 0) As frmMain
        Dim f As New frmMain
        f.Show()
        FileTests.Open(f, "a_mode2_dzk.in4")
        f.lstDil.Items(index).Selected = True
        Return f
    End Function

    ' Presses a toolbar button as a click does: a toggle button flips first, then ButtonClick.
    Friend Shared Sub Press(ByVal bar As ToolBar, ByVal b As ToolBarButton)
        If b.Style = ToolBarButtonStyle.ToggleButton Then b.Pushed = Not b.Pushed
        Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(b))
    End Sub

    ' Clicks the one row of lstInfo whose key column reads key.
    Private Shared Sub Pick(ByVal f As frmMain, ByVal key As String)
        f.lstInfo.SelectedItems.Clear()
        For Each it As ListViewItem In f.lstInfo.Items
            If it.Text = key Then it.Selected = True : Exit For
        Next
    End Sub

    Private Shared Function Shown(ByVal f As frmMain) As List(Of String)
        Return (From it As ListViewItem In f.lstInfo.Items Select it.Text).ToList()
    End Function

    Private Shared Function Rows(ByVal f As frmMain, ByVal table As String, Optional ByVal filter As String = "") As DataRow()
        Return f.mData.Tables(table).Select(filter)
    End Function

    ' J24: Присвоїти значення on a parcel key writes it into every parcel.
    <Fact>
    Public Sub FillForAllWritesTheValueIntoEveryParcel()
        Using f As frmMain = Opened()
            Pick(f, "TX")
            Ui.Answer(Sub() Press(f.tbInfo, f.bFillForAll), Ui.Click("Yes"))
            Assert.All(Rows(f, "parcel"), Sub(r) Assert.Equal("Рілля та сіножаті", r("tx")))
        End Using
    End Sub

    ' The key picks the table: owner keys go to every owner, CN to every part, SL like LE to
    ' every parcel (it was missing from the parcel keys).
    <Theory>
    <InlineData("KF", "ownship", "kf")>
    <InlineData("CN (2)", "part", "cn")>
    <InlineData("SL", "parcel", "sl")>
    Public Sub FillForAllWritesTheTableOfTheKey(ByVal key As String, ByVal table As String, ByVal col As String)
        Using f As frmMain = Opened()
            Pick(f, key)
            Dim v As String = f.lstInfo.SelectedItems(0).SubItems(1).Text
            Ui.Answer(Sub() f.cMnuAll.PerformClick(), Ui.Click("Yes"))
            Assert.All(Rows(f, table), Sub(r) Assert.Equal(v, r(col)))
        End Using
    End Sub

    ' FL "0" for all takes every parcel out of work.
    <Fact>
    Public Sub FillForAllOfFlZeroTakesEveryParcelOutOfWork()
        Using f As frmMain = Opened()
            Raise(f.lstDil, "OnDoubleClick", EventArgs.Empty)
            Pick(f, "FL")
            Ui.Answer(Sub() Press(f.tbInfo, f.bFillForAll), Ui.Click("Yes"))
            Assert.All(Rows(f, "parcel"), Sub(r) Assert.False(CBool(r("actual"))))
        End Using
    End Sub

    ' J25: Видалити угіддя removes the clicked part and its own points.
    <Fact>
    Public Sub DeletePartRemovesThePartAndItsPoints()
        Using f As frmMain = Opened()
            Pick(f, "CN (1)")
            Dim id As Integer = mainId
            Assert.True(f.mnuDelPart.Enabled)
            Ui.Answer(Sub() f.mnuDelPart.PerformClick(), Ui.Click("Yes"))
            Assert.Empty(Rows(f, "part", "id=" & id))
            Assert.Empty(Rows(f, "point", "obj_type=2 And obj_id=" & id))
            Assert.Equal(3, Rows(f, "part").Length)
            Assert.Equal({"CN (1)", "AL (1)"}, Shown(f).Skip(Shown(f).Count - 2))
        End Using
    End Sub

    ' The menu item is offered only on a part's CN row while one parcel is selected.
    <Fact>
    Public Sub DeletePartIsOfferedOnlyOnAPartOfOneParcel()
        Using f As frmMain = Opened()
            Pick(f, "AD")
            Assert.False(f.mnuDelPart.Enabled)
            f.lstDil.Items(1).Selected = True
            Pick(f, "CN (1)")
            Assert.False(f.mnuDelPart.Enabled)
        End Using
    End Sub

    ' J26: the view buttons switch the keys shown between Район and ДЗК.
    <Fact>
    Public Sub ViewButtonsSwitchBetweenRaionAndDzk()
        Using f As frmMain = Opened()
            Press(f.tbInfo, f.tbReg)
            Assert.Equal(1, CInt(CurrentButton))
            Assert.Equal("РАЙОН", f.stBar.Panels(1).Text)
            Assert.False(f.tbDzk.Pushed)
            Assert.Contains("CP", Shown(f))
            Assert.DoesNotContain("EV", Shown(f))
            Press(f.tbInfo, f.tbDzk)
            Assert.Equal(2, CInt(CurrentButton))
            Assert.Equal("ДЗК", f.stBar.Panels(1).Text)
            Assert.Contains("EV", Shown(f))
            Assert.DoesNotContain("CP", Shown(f))
        End Using
    End Sub

    ' The program starts in ДЗК; status bar and context menu say so, and its Район switches.
    <Fact>
    Public Sub ContextMenuSwitchesFromTheStartView()
        Using f As frmMain = Opened()
            Assert.Equal("ДЗК", f.stBar.Panels(1).Text)
            f.cMnuR.PerformClick()
            Assert.Equal(1, CInt(CurrentButton))
            Assert.True(f.tbReg.Pushed)
            Assert.Contains("CP", Shown(f))
            f.cMnuDzk.PerformClick()
            Assert.Equal(2, CInt(CurrentButton))
            Assert.True(f.tbDzk.Pushed)
        End Using
    End Sub

    ' J27: Створити угіддя gives a parcel in work without parts one part on its whole outline;
    ' a parcel out of work gets none.
    <Fact>
    Public Sub CreatePartCoversAPartlessParcelInWork()
        Using f As frmMain = Opened(1)
            Press(f.tbServ, f.bOut)
            For Each r As DataRow In Rows(f, "part")
                r.Delete()
            Next
            Ui.Answer(Sub() f.mnuUgd.PerformClick(), Ui.Click("Yes"), Ui.Click("OK"))
            Dim p As DataRow = Assert.Single(Rows(f, "part"))
            Assert.Equal(1, CInt(p("parcel_id")))
            Assert.Equal("5,рілля", p("cn"))
            Assert.Equal(20000, CDbl(p("area")), 3)
            Assert.Equal(5, Rows(f, "point", "obj_type=2 And obj_id=" & p("id")).Length)
        End Using
    End Sub

    ' J28: a copied key is pasted into the parcels selected then.
    <Fact>
    Public Sub CopiedKeyIsPastedIntoTheSelectedParcel()
        Using f As frmMain = Opened()
            Pick(f, "TX")
            Press(f.tbInfo, f.tbCopy)
            Assert.True(f.tbPaste.Enabled)
            f.lstDil.Items(0).Selected = False
            f.lstDil.Items(1).Selected = True
            Ui.Answer(Sub() Press(f.tbInfo, f.tbPaste), Ui.Click("Yes"))
            Assert.Equal("Рілля та сіножаті", Rows(f, "parcel")(1)("tx"))
            Pick(f, "TX")
            Assert.Equal("Рілля та сіножаті", f.lstInfo.SelectedItems(0).SubItems(1).Text)
        End Using
    End Sub

    ' Owner keys go to the owner, CN (its row reads "CN (n)") to the first part, EV to the parcel
    ' (parcel 2's EV is made to differ first); copying nothing disables paste.
    <Theory>
    <InlineData("KF", "ownship", "parcel_id=2", "kf")>
    <InlineData("CN (2)", "part", "parcel_id=2", "cn")>
    <InlineData("EV", "parcel", "id=2", "ev")>
    Public Sub PasteWritesTheTableOfTheKey(ByVal key As String, ByVal table As String, ByVal filter As String, ByVal col As String)
        Using f As frmMain = Opened()
            Pick(f, key)
            Dim v As String = f.lstInfo.SelectedItems(0).SubItems(1).Text
            Press(f.tbInfo, f.tbCopy)
            f.lstDil.Items(0).Selected = False
            f.lstDil.Items(1).Selected = True
            Rows(f, "parcel")(1)("ev") = "-"
            Ui.Answer(Sub() Press(f.tbInfo, f.tbPaste), Ui.Click("Yes"))
            Assert.Equal(v, Rows(f, table, filter)(0)(col))
            f.lstInfo.SelectedItems.Clear()
            Press(f.tbInfo, f.tbCopy)
            Assert.False(f.tbPaste.Enabled)
        End Using
    End Sub

    ' J29: Видалити removes the selected parcel with its owner, parts and outline.
    <Fact>
    Public Sub DeleteRemovesTheSelectedParcel()
        Using f As frmMain = Opened(1)
            Ui.Answer(Sub() Press(f.tbServ, f.bDel), Ui.Click("Yes"))
            Assert.Equal(1, Assert.Single(Rows(f, "parcel"))("id"))
            Assert.Single(Rows(f, "ownship"))
            Assert.Empty(Rows(f, "part", "parcel_id=2"))
            Assert.Empty(Rows(f, "point", "obj_type=1 And obj_id=2"))
            Assert.Equal("Ділянка № 0010045", Assert.Single(f.lstDil.Items.Cast(Of ListViewItem)).Text)
            Assert.StartsWith("Ділянок: 1; Угідь: 2;", f.stBar.Panels(0).Text)
        End Using
    End Sub

    ' J30: bOut / bIn and a double-click take the parcel out of and into work.
    <Fact>
    Public Sub OutInAndDoubleClickSetWork()
        Using f As frmMain = Opened()
            Dim p As DataRow = Rows(f, "parcel")(0)
            Press(f.tbServ, f.bOut)
            Assert.False(CBool(p("actual")))
            Assert.Equal("0", p("fl"))
            Assert.Equal(Drawing.Color.LightSteelBlue, f.lstDil.Items(0).BackColor)
            Assert.Contains("Ділянок для роботи - 1,", f.stBar.Panels(0).Text)
            Press(f.tbServ, f.bIn)
            Assert.True(CBool(p("actual")))
            Assert.Equal("1", p("fl"))
            Raise(f.lstDil, "OnDoubleClick", EventArgs.Empty)
            Assert.False(CBool(p("actual")))
            Pick(f, "FL")
            Assert.Equal("0", f.lstInfo.SelectedItems(0).SubItems(1).Text)
        End Using
    End Sub

    ' J31: a clicked parcel shows its keys, its points and its outline; the owners view and the
    ' column sort.
    <Fact>
    Public Sub BrowsingShowsKeysPointsOutlineOwnersAndSorts()
        Using f As frmMain = Opened(1)
            Pick(f, "SR")
            Assert.Equal("0010046", f.lstInfo.SelectedItems(0).SubItems(1).Text)
            Assert.Equal({"1", "2", "3", "4", "5"}, From it As ListViewItem In f.lstKoord.Items Select it.Text)
            Assert.Equal(375350, CDbl(f.lstKoord.Items(3).SubItems(2).Text))
            ' 100 m north by 150 m east: drawn east to the right, 1.5 times wider than high.
            Dim bm As Drawing.Bitmap = CType(f.pbMapa.Image, Drawing.Bitmap)
            Dim xs As New List(Of Integer), ys As New List(Of Integer)
            For x As Integer = 0 To bm.Width - 1 Step 2
                For y As Integer = 0 To bm.Height - 1 Step 2
                    If bm.GetPixel(x, y).ToArgb() = Drawing.Color.LightBlue.ToArgb() Then xs.Add(x) : ys.Add(y)
                Next
            Next
            Assert.InRange((xs.Max() - xs.Min()) / (ys.Max() - ys.Min()), 1.4, 1.6)
            f.vV.Checked = True
            Assert.Equal({"Іваненко Іван Іванович", "ТОВ Світанок"}, From it As ListViewItem In f.lstDil.Items Select it.Text)
            Raise(f.lstDil, "OnColumnClick", New ColumnClickEventArgs(0))
            Raise(f.lstDil, "OnColumnClick", New ColumnClickEventArgs(0))
            Assert.Equal("ТОВ Світанок", f.lstDil.Items(0).Text)
        End Using
    End Sub

    ' J32: X+ / Y- shift every point and the shown list by the typed value.
    <Fact>
    Public Sub ShiftMovesEveryPointAndTheList()
        Using f As frmMain = Opened()
            f.tKoordValue.Text = "10.5"
            Press(f.ToolBar2, f.bXPlus)
            Press(f.ToolBar2, f.bYMinus)
            Assert.Equal(541010.5, CDbl(Rows(f, "pkt")(0)("x")))
            Assert.Equal(374989.5, CDbl(Rows(f, "pkt")(0)("y")))
            Assert.Equal(541010.5, CDbl(f.lstKoord.Items(0).SubItems(1).Text))
            Assert.Equal(374989.5, CDbl(f.lstKoord.Items(0).SubItems(2).Text))
        End Using
    End Sub

    ' A zero shift is refused with a message and nothing moves; a comma, which the key filter
    ' lets in, is the decimal point.
    <Fact>
    Public Sub ShiftRefusesZeroAndReadsAComma()
        Using f As frmMain = Opened()
            f.tKoordValue.Text = "0"
            Ui.Answer(Sub() Press(f.ToolBar2, f.bXMinus), Ui.Click("OK"))
            Assert.Equal(541000, CDbl(Rows(f, "pkt")(0)("x")))
            f.tKoordValue.Text = "0,5"
            Ui.Answer(Sub() Press(f.ToolBar2, f.bXMinus))
            Assert.Equal(540999.5, CDbl(Rows(f, "pkt")(0)("x")))
        End Using
    End Sub

    ' J33: tbPP puts a space after the series of a passport written without one.
    <Fact>
    Public Sub NormalisePassportsSplitsSeriesAndNumber()
        Using f As frmMain = Opened()
            Rows(f, "ownship")(0)("pp") = "СН123456"
            Press(f.ToolBar2, f.tbPP)
            Assert.Equal("СН 123456", Rows(f, "ownship")(0)("pp"))
            Assert.Equal("-", Rows(f, "ownship")(1)("pp"))
        End Using
    End Sub

    ' J35: a zone of two digits is given to every parcel when the user says Yes; No keeps them.
    <Fact>
    Public Sub ZoneIsGivenToEveryParcelOnYes()
        Using f As frmMain = Opened()
            Ui.Answer(Sub() f.tZone.Text = "1")
            Ui.Answer(Sub() f.tZone.Text = "12", Ui.Click("Yes"), Ui.Click("OK"))
            Assert.All(Rows(f, "parcel"), Sub(r) Assert.Equal(12, CInt(r("zn"))))
            Ui.Answer(Sub() f.tZone.Text = "123", Ui.Click("No"))
            Assert.All(Rows(f, "parcel"), Sub(r) Assert.Equal(12, CInt(r("zn"))))
        End Using
    End Sub

    ' J36: F12 in lstInfo shows AU=AD / AD=AU; they copy the parcel address to its owners and back.
    <Fact>
    Public Sub F12ButtonsCopyAddresses()
        Using f As frmMain = Opened()
            Raise(f.lstInfo, "OnKeyDown", New KeyEventArgs(Keys.F12))
            Assert.True(f.b1.Visible And f.b2.Visible)
            f.b1.PerformClick()
            Assert.Equal("с. Мала Вільшанка,вул. Садова,3,-,-", Rows(f, "ownship")(1)("au"))
            Rows(f, "ownship")(0)("au") = "м. Київ"
            f.b2.PerformClick()
            Assert.Equal("м. Київ", Rows(f, "parcel")(0)("ad"))
            Raise(f.lstInfo, "OnKeyDown", New KeyEventArgs(Keys.Down))
            Assert.False(f.b1.Visible Or f.b2.Visible)
        End Using
    End Sub
End Class
