Public Class OptionsTests
    ''' <summary>Опції → Перевірка in the ДЗК view, answering the "as for ДЗК" question.</summary>
    Private Shared Sub Chek(ByVal f As frmMain, ByVal dzk As String)
        If CurrentButton = 2 Then Ui.Answer(Sub() f.mnuChek.PerformClick(), Ui.Click(dzk)) Else Ui.Answer(Sub() f.mnuChek.PerformClick())
    End Sub

    Private Shared Function Errors(ByVal f As frmMain, ByVal id As Integer) As String()
        Return (From r As DataRow In f.mData.Tables("terr").Select("parcel_id=" & id) Select CStr(r("comment"))).ToArray
    End Function

    ' J7: the four lists of frmTerra, down to a settlement, give its 10-digit КОАТУ.
    <Fact>
    Public Sub TerraListsTerritoriesAndShowsKoatu()
        Using f As New frmMain
            f.Show()
            Dim seen As New List(Of String)
            Ui.Answer(Sub() f.mnuTerra.PerformClick(), Ui.Fill(
                Sub(d)
                    Dim t As frmTerra = d
                    For Each l As ListView In {t.lstObl, t.lstReg, t.lstRada, t.lstSelo}
                        If l.Items.Count = 0 Then Exit For
                        seen.Add(l.Items.Count & " " & l.Items(0).Text)
                        l.Items(If(l Is t.lstSelo, 1, 0)).Selected = True
                    Next
                End Sub, "bOk"))
            Assert.Equal({"1 Київська область", "1 Васильківський район", "1 Мало-Вільшанська сільська рада", "3 с. Мала Вільшанка"}, seen)
            Assert.Equal("КОАТУ: 3221410102", f.lKoatu.Text)
            ' Opened again: a settlement, then the district picked anew, gives the district's code.
            Ui.Answer(Sub() f.mnuTerra.PerformClick(), Ui.Fill(
                Sub(d)
                    Dim t As frmTerra = d
                    For Each l As ListView In {t.lstObl, t.lstReg, t.lstRada}
                        l.Items(0).Selected = True
                    Next
                    t.lstSelo.Items(1).Selected = True
                    t.lstReg.Items(0).Selected = False
                    t.lstReg.Items(0).Selected = True
                End Sub, "bOk"))
            Assert.Equal("КОАТУ: 3221400000", f.lKoatu.Text)
        End Using
    End Sub

    ' J7, Відміна on a file with no КОАТУ (DS=""): the empty code is shown padded, as at a start.
    <Fact>
    Public Sub TerraCancelledOnEmptyKoatuShowsZeros()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "no_koatu.in4")
        Dim enc As Text.Encoding = Text.Encoding.GetEncoding(1251)
        IO.File.WriteAllText(file, IO.File.ReadAllText(Ui.Data("a_mode2_dzk.in4"), enc).Replace("DS=""3221410100"",", "DS="""","), enc)
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, file)
            Ui.Answer(Sub() f.mnuTerra.PerformClick(), Ui.Click("bNo"))
            Assert.Equal("КОАТУ: 0000000000", f.lKoatu.Text)
        End Using
    End Sub

    ' J8: what is typed in Необхідні дані lands in the globals that the writers use.
    <Fact>
    Public Sub OrganStoresDataAndSystems()
        Using f As New frmMain
            f.Show()
            Ui.Answer(Sub() f.mnuServise.PerformClick(), Ui.Fill(
                Sub(d)
                    Dim o As frmOrgan = d
                    o.tOrgan.Text = "ТОВ Геодезист"
                    o.tRaiZem.Text = "Коваль К.К."
                    o.tGolova.Text = "Сидоренко С.С."
                    o.r3.Checked = True
                    o.t2.Text = "МСК-32"
                    o.h0.Checked = True
                End Sub, "bOk"))
            Assert.Equal({"ТОВ Геодезист", "Коваль К.К.", "Сидоренко С.С.", "3", "МСК-32", "0"},
                         {sOrgan, sRaiZem, sGolova, CStr(iKoord), sParametr, CStr(iH)})
            ' Opened again, it shows them, and Відміна changes nothing.
            Dim shown As String = ""
            Ui.Answer(Sub() f.mnuServise.PerformClick(), Ui.Fill(Sub(d) shown = CType(d, frmOrgan).t2.Text, "bNo"))
            Assert.Equal({"МСК-32", "МСК-32"}, {shown, sParametr})
        End Using
    End Sub

    ' J9: the legend names the colours that Перевірка paints, and Закрити closes it.
    <Fact>
    Public Sub UmPoznShowsCheckColours()
        Using f As New frmMain
            f.Show()
            Dim legend As New Dictionary(Of String, Drawing.Color)
            Ui.Answer(Sub() f.mnuUmPozn.PerformClick(), Ui.Fill(
                Sub(d)
                    Dim u As frmUmPozn = d
                    legend(u.Label1.Text) = u.PictureBox1.BackColor
                    legend(u.Label3.Text) = u.PictureBox3.BackColor
                End Sub, "bNo"))
            Assert.Equal(Drawing.Color.LightYellow, legend("Ділянка приймається до роботи або така, що пройшла перевірку"))
            Assert.Equal(Drawing.Color.LightPink, legend("Ділянка не пройшла перевірку"))
        End Using
    End Sub

    ' J10 and the pf classifier: an unknown PF code fails its parcel, a known one passes; the list
    ' shows which.
    <Fact>
    Public Sub ChekFlagsUnknownPfCode()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            f.mData.Tables("parcel").Rows(0)("pf") = "999,Невідома"
            Chek(f, "No")
            Assert.Equal({"Ключ <PF> (Форма власності) - Невірно записано код форми власності"}, Errors(f, 1))
            Assert.Empty(Errors(f, 2))
            Assert.Equal(Drawing.Color.LightPink, f.lstDil.Items(0).BackColor)
            Assert.Equal(Drawing.Color.LightYellow, f.lstDil.Items(1).BackColor)
        End Using
    End Sub

    ' J10: the checks of ChekParcel, one value of parcel 0010045 (its row 0 in each table) at a
    ' time, in the ДЗК view (2, answered "as for ДЗК" or not) and the Район view (1).
    <Theory>
    <InlineData(2, "Yes", "parcel", "sc", "0010045", "Перевірте кількість знаків до коми у координатах")>
    <InlineData(2, "Yes", "parcel", "sc", "45", "Недостатньо даних у коді ділянки")>
    <InlineData(2, "No", "part", "area", "5000", "Площа ділянки не співпадає з сумою площ угідь")>
    <InlineData(2, "No", "part", "cn", "-", "Запис угіддя повинен починатись з колонки по 6 зем.")>
    <InlineData(2, "No", "parcel", "pf", "", "Ключ <PF> (Форма власності) - Відсутній або не має значення")>
    <InlineData(2, "No", "parcel", "pz", "XX,15/03/2007,125,-", "Ключ <PZ> (Підстава надання) - Невірно записано код підстави надання")>
    <InlineData(2, "No", "parcel", "pz", "РВ,15/3/07,125,-", "Ключ <PZ> (Підстава надання) - Невірно записано дату")>
    <InlineData(2, "No", "parcel", "pv", "ZZ,-", "Ключ <PV> (Умови надання) - Невірно записано код умови надання")>
    <InlineData(2, "No", "parcel", "le", "a,b,XX,-,-,-,-,-,-,ab,-,-,-", "Ключ <LE> (Оренда земельної ділянки) - Невірно записано код органу виконавчої влади або органу місцевого самоврядування")>
    <InlineData(2, "No", "parcel", "lm", "1,2", "Ключ <LM> (Сервітути) - Порушено синтаксис")>
    <InlineData(2, "No", "parcel", "kz", "0", "Ключ <KZ> (Номер строки згідно форми 6-зем) - відсутній або не має значення")>
    <InlineData(2, "No", "ownship", "nm", "Іваненко  Іван", "Ключ <NM> (назва власника) - Містить 2 пробіли...")>
    <InlineData(2, "No", "ownship", "kf", "123", "Ключ <KF> (Ідентифікаційний номер) - відсутній або має помилкове значення")>
    <InlineData(2, "No", "ownship", "pp", "804,XX,СН 123456", "Ключ <PP> (Документ що посвідчує особу) - Код документа не відповідає класифікатору")>
    <InlineData(2, "No", "ownship", "tv", "Ф|Ф", "Ключ <TV> <-> <NM>  - Перевірте співвласників")>
    <InlineData(1, "", "parcel", "pv", "В,-", "Ключ <PV> (Умови надання) - Перевірте значення ключа ""В"" або ""К""")>
    <InlineData(1, "", "parcel", "kk", "3221410100:01:001.0045", "Ключ <KK> (Кадастровий номер ділянки) - містить недопустимі символи (точку)")>
    Public Sub ChekReportsEachRule(ByVal view As Byte, ByVal dzk As String, ByVal table As String, ByVal key As String, ByVal value As String, ByVal message As String)
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            f.mData.Tables(table).Rows(0)(key) = value
            CurrentButton = view
            Chek(f, dzk)
            Assert.Contains(message, Errors(f, 1))
        End Using
    End Sub

    ' J11: the error list: the count of checked parcels, the missing general fields (КОАТУ through
    ' kls.ChekTerra), then each failed parcel with its errors.
    <Fact>
    Public Sub ErrorListShowsGeneralFieldsAndFailedParcels()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            f.mData.Tables("parcel").Rows(0)("pf") = "999,Невідома"
            Chek(f, "No")
            Dim lines = Function()
                f.mnuErrList.PerformClick()
                Dim e As frmErrors = Application.OpenForms.OfType(Of frmErrors).Last
                Dim texts = (From i As ListViewItem In e.ListView1.Items Select i.Text).ToArray
                e.Close()
                Return texts
            End Function
            Assert.Equal({"Перевірялось ділянок - 1", "Ділянка № 0010045", "Ключ <PF> (Форма власності) - Невірно записано код форми власності"}, lines())
            koatu = "3221410199"
            sGolova = ""
            Assert.Equal({"Перевірялось ділянок - 1", "Невірно визначено КОАТУ", "Не визначено ПІБ Голови"}, lines().Take(3))
        End Using
    End Sub

    ' J12: one Word card per selected parcel with its number, owner and land parts; nothing
    ' without data. The Word stand-in prints the path of each card it saves.
    <Fact>
    Public Sub KartkaMakesCardPerSelectedParcel()
        Using f As New frmMain
            f.Show()
            Dim out As New IO.StringWriter, std As IO.TextWriter = Console.Out
            Console.SetOut(out)
            Try
                f.mnuKartka.PerformClick()
                Assert.Equal("", out.ToString)
                FileTests.Open(f, "a_mode2_dzk.in4")
                f.lstDil.Items(0).Selected = True
                f.lstDil.Items(1).Selected = True
                f.mnuKartka.PerformClick()
            Finally
                Console.SetOut(std)
            End Try
            Dim cards = (From p In out.ToString.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries) Select IO.File.ReadAllText(p.Trim)).ToArray
            Assert.Equal(2, cards.Length)
            For Each c In {({0, "0010045", "Іваненко Іван Іванович", "11,сіножаті", 1.0}), ({1, "0010046", "ТОВ Світанок", "12,пасовища", 0.75})}
                Assert.Contains("Код земельної ділянки (для ДЗК повинен містити 7 символів): " & c(1), cards(c(0)))
                Assert.Contains("Назва власника: " & c(2), cards(c(0)))
                Dim area As String = "Площа угіддя: " & Format(c(4), "0.0000") & " га."
                Assert.Contains("Тип угіддя: 5,рілля" & Environment.NewLine & area & Environment.NewLine & "Тип угіддя: " & c(3) & Environment.NewLine & area, cards(c(0)))
            Next
        End Using
    End Sub

    ' in4lib FillCmbCls through the info list: double-clicking the PF row lists the pf classifier
    ' with the parcel's code selected, and the pick is written back to the parcel.
    <Fact>
    Public Sub PfRowListsClassifierAndWritesPick()
        Using f As New frmMain
            f.Show()
            FileTests.Open(f, "a_mode2_dzk.in4")
            f.lstDil.Items(0).Selected = True
            Dim row As ListViewItem = (From i As ListViewItem In f.lstInfo.Items Where CStr(i.Tag) = "1pf").First
            row.Selected = True
            Dim current As String = ""
            ' lstInfo_DoubleClick, raised as a double-click raises it.
            Ui.Answer(Sub() Ui.Raise(f.lstInfo, "OnDoubleClick", EventArgs.Empty), Ui.Fill(
                Sub(d)
                    Dim c As frmCmb = d
                    current = String.Join(" ", From i As ListViewItem In c.lstKls.SelectedItems Select i.Text)
                    For Each i As ListViewItem In c.lstKls.Items
                        i.Selected = i.Text = "200"
                    Next
                End Sub, "bOk"))
            Assert.Equal("100", current)
            Assert.Equal("200,Державна", f.mData.Tables("parcel").Rows(0)("pf"))
            Assert.Equal("200,Державна", row.SubItems(1).Text)
        End Using
    End Sub
End Class
