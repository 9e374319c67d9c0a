Public Class ServiceTests
    ''' <summary>Records a message box as "title|text", then presses its button.</summary>
    Private Shared Function Msg(ByVal seen As List(Of String)) As Action(Of Form)
        Return Sub(m As Form)
                   seen.Add(m.Text & "|" & CStr(m.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m)))
                   Ui.Click("OK")(m)
               End Sub
    End Function

    Private Shared Function Parcels(ByVal f As frmMain, ByVal col As String) As String
        Return String.Join(";", From r As DataRow In f.mData.Tables("parcel").Rows Select CStr(r(col)))
    End Function

    Private Shared Function Owners(ByVal f As frmMain, ByVal col As String) As String
        Return String.Join(";", From r As DataRow In f.mData.Tables("ownship").Rows Select CStr(r(col)))
    End Function

    ''' <summary>Fills the selection panel (mode, key, value) and presses "Провести виборку" in the
    ''' users' culture (uk-UA, with a decimal comma); a message it shows fails the test.</summary>
    Private Shared Sub Filter(ByVal f As frmMain, ByVal mode As RadioButton, ByVal key As String, ByVal value As String)
        mode.Checked = True
        f.cmbValKey.SelectedIndex = f.cmbValKey.Items.IndexOf(key)
        f.tSelVal.Text = value
        Dim was As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("uk-UA")
        Try
            Ui.Answer(Sub() f.bOk.PerformClick())
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = was
        End Try
    End Sub

    ' J13: "Провести виборку" takes parcels out of work by a parcel key and by an owner key, and
    ' back into work by a part key; the list shows the new state. An area typed with a decimal
    ' point takes its parcel out again.
    <Fact>
    Public Sub SelectionPanelTakesOutAndIn()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            Filter(f, f.rNoGet, "SC", "0045")
            Assert.Equal("False;True", Parcels(f, "actual"))
            Assert.Equal(System.Drawing.Color.LightSteelBlue, f.lstDil.Items(0).BackColor)
            Filter(f, f.rNoGet, "NM", "Світанок")
            Assert.Equal("0;0", Parcels(f, "fl"))
            Filter(f, f.rGet, "CN", "сіножаті")
            Assert.Equal("True;False", Parcels(f, "actual"))
            Assert.Equal("1;0", Parcels(f, "fl"))
            Assert.Equal(System.Drawing.Color.LightYellow, f.lstDil.Items(0).BackColor)
            Assert.Contains("Ділянок для роботи - 1", f.stBar.Panels(0).Text)
            f.cmbOper.Text = ">"
            Filter(f, f.rNoGet, "AS", "17000.5")
            Assert.Equal("False;False", Parcels(f, "actual"))
        End Using
    End Sub

    ' J13 rules: the key's place in the list picks the table (parcel, owner, part, none after a
    ' "---"); AS, KZ and AL compare as numbers with the operator, the rest as text: contains,
    ' does not contain, equals; a number keeps the decimal point it is typed with. Вибрати selects
    ' the matching parcels in the list.
    <Theory>
    <InlineData("SC", 0, ">", "0046", "0010046")>
    <InlineData("AD", 1, ">", "Садова", "0010045")>
    <InlineData("KK", 2, ">", "3221410100:01:001:0045", "0010045")>
    <InlineData("AS", 0, ">", "17000.5", "0010045")>
    <InlineData("KZ", 0, "<=", "5", "0010045")>
    <InlineData("NM", 0, ">", "Світанок", "0010046")>
    <InlineData("CN", 2, ">", "11,сіножаті", "0010045")>
    <InlineData("AL", 0, "<", "9000.5", "0010046")>
    <InlineData("---", 0, ">", "1", "")>
    Public Sub SelectionFilterRules(ByVal key As String, ByVal how As Integer, ByVal oper As String, ByVal value As String, ByVal selected As String)
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            f.cmbStr.SelectedIndex = how
            f.cmbOper.Text = oper
            Filter(f, f.rSel, key, value)
            Assert.Equal(selected, String.Join(";", From i As ListViewItem In f.lstDil.SelectedItems Select i.Text.Replace("Ділянка № ", "")))
        End Using
    End Sub

    ' J13: with no value, or nothing loaded, the panel only says why.
    <Fact>
    Public Sub SelectionWithoutValueOrData()
        Using f As New frmMain
            f.Show()
            Dim seen As New List(Of String)
            Ui.Answer(Sub() f.bOk.PerformClick(), Msg(seen))
            FileTests.Open(f, "a_mode2_dzk.in4")
            Ui.Answer(Sub() f.bOk.PerformClick(), Msg(seen))
            Assert.Equal({"Додаткова інформація|Немає чого фільтрувати...", "Додаткова інформація|Відсутнє значення фільтру..."}, seen)
        End Using
    End Sub

    ' J14: Автосервіс fills the chosen key for all: KF where not 10 characters, SC for every parcel,
    ' PP where empty or in the other view's layout (view 1 district, 2 ДЗК).
    <Theory>
    <InlineData("KF", 2, "kf", "2345678901;0000000001")>
    <InlineData("SC", 2, "sc", "0000001;0000002")>
    <InlineData("PP", 2, "pp", "804,ПВ,СН 123456;804,ПВ,Не відомо")>
    <InlineData("PP", 1, "pp", "У,804,ПВ,СН,123456,Не відомо,01/01/1901;У,Не відомо,000000,Не відомо,01/01/1901")>
    Public Sub AutoServiceFillsKey(ByVal key As String, ByVal view As Byte, ByVal col As String, ByVal values As String)
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            CurrentButton = view
            Dim seen As New List(Of String)
            Ui.Answer(Sub() f.mnuServ.PerformClick(), Ui.Fill(Sub(d) CType(Ui.Find(d, "cmbKey"), ComboBox).Text = key, "bOk"), Msg(seen))
            Assert.Equal(values, If(key = "SC", Parcels(f, col), Owners(f, col)))
            Assert.Equal("Додаткова інформація|Операцію здійснено !", seen(0))
        End Using
    End Sub

    ' J15: Обробити ключ КК splits each kk into КОАТУ, zone and parcel number, and renames the list.
    <Fact>
    Public Sub KeyKKSetsZoneNumberAndKoatu()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            For Each r As DataRow In f.mData.Tables("parcel").Rows
                r("sc") = "-"
            Next
            f.lstDil.Items(1).Text = "-"
            koatu = ""
            Dim seen As New List(Of String)
            Ui.Answer(Sub() f.mnuKK.PerformClick(), Msg(seen))
            Assert.Equal("0010045;0010046", Parcels(f, "sc"))
            Assert.Equal("1;1", Parcels(f, "zn"))
            Assert.Equal("КОАТУ: 3221410100", f.lKoatu.Text)
            Assert.Equal("Ділянка № 0010046", f.lstDil.Items(1).Text)
            Assert.Equal("Обмінний файл|Операцію проведено успішно !", seen(0))
        End Using
    End Sub

    ' J16: ДЗК -> Район rewrites PZ, PV and PP into the district layout, Район -> ДЗК back again.
    <Fact>
    Public Sub AutoConversionBothWays()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            Dim seen As New List(Of String)
            Ui.Answer(Sub() f.mnuRegDzk.PerformClick(), Msg(seen))
            Assert.Equal("32214101,В,15/03/2007,125,0,0;32214101,В,10/05/2006,77,0,0", Parcels(f, "pz"))
            Assert.Equal("В;В", Parcels(f, "pv"))
            Assert.Equal("У,СН,123456,Не відомо,01/01/1901;-", Owners(f, "pp"))
            Ui.Answer(Sub() f.mnuDzkReg.PerformClick(), Msg(seen))
            Assert.Equal("РВ,15/03/2007,125,-;РВ,10/05/2006,77,-", Parcels(f, "pz"))
            Assert.Equal("ВЛ,-;ВЛ,-", Parcels(f, "pv"))
            Assert.Equal("804,ПВ,СН 123456;-", Owners(f, "pp"))
            Assert.Equal("Додаткова Інформація|Автоперпеведення здійснено успішно !", seen(1))
        End Using
    End Sub

    ' J17: Замінити… replaces a key's value in parcels, then in parts, until Відміна.
    <Fact>
    Public Sub ReplaceInParcelsThenParts()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            Dim typed = Sub(d As Form, key As String, t1 As String, t2 As String)
                            Ui.Find(d, "tKey").Text = key
                            Ui.Find(d, "t1").Text = t1
                            Ui.Find(d, "t2").Text = t2
                        End Sub
            Ui.Answer(Sub() f.mnuChange.PerformClick(),
                      Ui.Fill(Sub(d) typed(d, " SC ", "0010045", "0010099"), "bOk"),
                      Ui.Fill(Sub(d)
                                  CType(Ui.Find(d, "RadioButton2"), RadioButton).Checked = True
                                  typed(d, "CN", "5,рілля", "8,сади")
                              End Sub, "bOk"),
                      Ui.Click("bNo"))
            Assert.Equal("0010099;0010046", Parcels(f, "sc"))
            Assert.Equal("8,сади;11,сіножаті;8,сади;12,пасовища", String.Join(";", From r As DataRow In f.mData.Tables("part").Rows Select CStr(r("cn"))))
        End Using
    End Sub

    ''' <summary>Runs an export and returns the lines of the file the Excel stand-in wrote.</summary>
    Private Shared Function Exported(ByVal export As MenuItem) As String()
        Dim out As New IO.StringWriter, was As IO.TextWriter = Console.Out
        Console.SetOut(out)
        Try
            export.PerformClick()
        Finally
            Console.SetOut(was)
        End Try
        Exported = IO.File.ReadAllLines(out.ToString.Trim)
        IO.File.Delete(out.ToString.Trim)
    End Function

    ' J18: Список пікетів: every point's x and y, one row each.
    <Fact>
    Public Sub ExcelPointList()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            Dim rows As String() = Exported(f.mnuExel)
            Assert.Equal(9, rows.Length)
            Assert.Equal("541000" & vbTab & "375000", rows(0))
            Assert.Equal("541050" & vbTab & "375350", rows(8))
        End Using
    End Sub

    ' J19: Список ділянок: the header, then each parcel with fl=1: owner, addresses, code, passport,
    ' number, area in ha, farm land and the parts by code (рілля, сади, сіножаті, пасовища, інші).
    <Fact>
    Public Sub ExcelParcelList()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            Dim rows As String() = Exported(f.mnuParcelToExel)
            Assert.Equal(2, rows.Length)
            Assert.StartsWith("№ з/п" & vbTab & "Назва власника", rows(0))
            Assert.EndsWith(vbTab & "Інші", rows(0))
            Assert.Equal(String.Join(vbTab, "1", "Іваненко Іван Іванович", "с. Мала Вільшанка,вул. Шевченка,12,-,-",
                         "804,-,Київська обл.,Васильківський р-н,с. Мала Вільшанка,вул. Шевченка,12,-,-",
                         "2345678901", "804,ПВ,СН 123456", "0010045", "2", "2", "1", "0", "1", "0", "0"), rows(1))
            f.mData.Tables("parcel").Rows(1)("fl") = "1"
            rows = Exported(f.mnuParcelToExel)
            Assert.Equal(3, rows.Length)
            Assert.EndsWith(String.Join(vbTab, "12345678", "-", "0010046", (1.5).ToString, (1.5).ToString, (0.75).ToString, "0", "0", (0.75).ToString, "0"), rows(2))
        End Using
    End Sub

    ' J14, J15, J18, J19 with nothing loaded: each only says so.
    <Fact>
    Public Sub ServiceWithNothingLoaded()
        Using f As New frmMain
            f.Show()
            Dim seen As New List(Of String)
            Ui.Answer(Sub()
                          f.mnuServ.PerformClick()
                          f.mnuKK.PerformClick()
                          f.mnuExel.PerformClick()
                          f.mnuParcelToExel.PerformClick()
                      End Sub, Msg(seen), Msg(seen), Msg(seen), Msg(seen))
            Assert.Equal({"Додаткова інформація|Операція неможлива...", "Обмінний файл|Немає чого обробляти...",
                          "Додаткова інформація|Немає даних для здійснення операції...",
                          "Додаткова інформація|Немає даних для здійснення операції..."}, seen)
        End Using
    End Sub

    ' J20, J22: Зміст and Про мене… show their messages.
    <Fact>
    Public Sub HelpMessages()
        Using f As New frmMain
            f.Show()
            Dim seen As New List(Of String)
            Ui.Answer(Sub()
                          f.mnuZmist.PerformClick()
                          f.mnuMe.PerformClick()
                      End Sub, Msg(seen), Msg(seen))
            Assert.Equal("Обмінний файл|Not Present", seen(0))
            Assert.StartsWith("Додаткова інформація|Програма призначена для підготовки файлів", seen(1))
        End Using
    End Sub

    ' J21: Реєстрація shows the machine code and stores the typed code; a wrong code leaves the
    ' program unregistered ("???"), the trial's own code makes it the trial (DEMO) again.
    <Fact>
    Public Sub RegistrationChecksTypedCode()
        Using f As New frmMain
            f.Show()
            Dim key As String = "SOFTWARE\Ixritra\gsTelreRa"
            Dim trial As String = CStr(Microsoft.Win32.Registry.LocalMachine.OpenSubKey(key).GetValue("SN"))
            Dim seen As New List(Of String), shown As String = ""
            For Each code As String In {"1234-5678", trial}
                Ui.Answer(Sub() f.mnuReg.PerformClick(),
                          Ui.Fill(Sub(d)
                                      shown = Ui.Find(d, "lKodeDr").Text
                                      Ui.Find(d, "tKode").Text = code
                                  End Sub, "Button1"), Msg(seen))
                Assert.Equal(code, CStr(Microsoft.Win32.Registry.LocalMachine.OpenSubKey(key).GetValue("SN")))
                If code <> trial Then Assert.EndsWith("(???)", f.Text)
            Next
            Assert.Equal((88888888888 - GetDriverVolume("C:")).ToString, shown)
            Assert.EndsWith("(DEMO)", f.Text)
            Assert.True(f.mnuReg.Enabled)
            Assert.Equal({"Обмінний файл|Програму не було зареєстровано !!!", "Обмінний файл|Програму не було зареєстровано !!!"}, seen)
        End Using
    End Sub
End Class
