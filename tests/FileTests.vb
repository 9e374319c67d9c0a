Public Class FileTests
    ''' <summary>Файл → Відкрити: the file dialog, frmOpen (add or new) once parcels are loaded, then
    ''' the code page dialog; the first load sets the zone, and its question is answered No.</summary>
    Friend Shared Sub Open(ByVal f As frmMain, ByVal file As String, Optional ByVal dos As Boolean = False, Optional ByVal add As Boolean = False)
        Dim first As Boolean = f.mData.Tables("parcel").Rows.Count = 0
        Dim answers As New List(Of Action(Of Form)) From {Ui.FileName(Ui.Data(file))}
        If Not first Then answers.Add(Ui.Fill(Sub(o) CType(o, frmOpen).rbAdd.Checked = add, "bOk"))
        answers.Add(Ui.Fill(Sub(p) CType(p, frmPage).rbAdd.Checked = dos, "bOk"))
        If first Then answers.Add(Ui.Click("No"))
        Ui.Answer(Sub() f.mnuFOpen.PerformClick(), answers.ToArray())
    End Sub

    ''' <summary>Calls one of frmMain's file writers, which only a registered copy reaches.</summary>
    Private Shared Sub Write(ByVal f As frmMain, ByVal writer As String, ByVal ParamArray args() As Object)
        GetType(frmMain).GetMethod(writer, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, args)
    End Sub

    Private Shared Function Rows(ByVal ds As DataSet, ByVal table As String, ByVal where As String) As DataRow()
        Return ds.Tables(table).Select(where)
    End Function

    Private Shared Function Col(ByVal ds As DataSet, ByVal table As String, ByVal where As String, ByVal column As String) As Object()
        Return (From r In ds.Tables(table).Select(where) Select r(column)).ToArray()
    End Function

    ' J1: both parcels of the ДЗК layout are read, listed and counted.
    <Fact>
    Public Sub OpenListsParcelsAndCounts()
        Using f As New frmMain
            f.Show()
            Open(f, "a_mode2_dzk.in4")
            Assert.Equal(2, f.lstDil.Items.Count)
            Assert.Equal(2, f.mData.Tables("parcel").Rows.Count)
            Assert.Equal(9, f.mData.Tables("pkt").Rows.Count)
            Assert.StartsWith("Ділянок: 2; Угідь: 4; Пікетів: 9", f.stBar.Panels(0).Text)
            Assert.False(f.prBar.Visible)
        End Using
    End Sub

    ' J1, the reader's two layouts (SC per parcel after SR; SR,SC= on one line): the same parcels,
    ' owners, parts and areas (GetArea) from either; in the district layout FL 17 is out of work.
    <Theory, InlineData("a_mode2_dzk.in4", True), InlineData("b_mode1_district.in4", False)>
    Public Sub ReadsBothLayouts(ByVal file As String, ByVal secondInWork As Boolean)
        Using f As New frmMain
            f.Show()
            Open(f, file)
            Dim p() As DataRow = f.mData.Tables("parcel").Select("", "sc")
            Assert.Equal({"0010045", "0010046"}, From r In p Select CStr(r("sc")))
            Assert.Equal({20000.0, 15000.0}, From r In p Select Math.Round(CDbl(r("area")), 3))
            Assert.Equal({True, secondInWork}, From r In p Select CBool(r("actual")))
            Assert.Equal("Іваненко Іван Іванович", Rows(f.mData, "ownship", "parcel_id=" & p(0)("id"))(0)("nm"))
            Assert.Equal("ТОВ Світанок", Rows(f.mData, "ownship", "parcel_id=" & p(1)("id"))(0)("nm"))
            Assert.Equal({10000.0, 10000.0, 7500.0, 7500.0}, From r As DataRow In f.mData.Tables("part").Rows Select Math.Round(CDbl(r("area")), 3))
            Assert.Equal(9, f.mData.Tables("pkt").Rows.Count)
        End Using
    End Sub

    ' J1, code pages and frmOpen: the 866 file opened as new (DOS) in place of the 1251 one (WIN)
    ' gives the same texts; 866 has no "і", the file holds "?" and the reader turns it into "і".
    ' Added again, a file adds its parcels but no second copy of the points it shares.
    <Fact>
    Public Sub OpensCodePagesAsNewAndAdds()
        Using f As New frmMain
            f.Show()
            Dim texts As Func(Of List(Of String)) =
                Function() (From r As DataRow In f.mData.Tables("parcel").Rows Select CStr(r("ad")) & CStr(r("tx")) & CStr(r("cv"))).Concat(
                            From r As DataRow In f.mData.Tables("ownship").Rows Select CStr(r("nm")) & CStr(r("au"))).ToList()
            Open(f, "a_mode2_dzk.in4")
            Dim win As List(Of String) = texts()
            Open(f, "a_mode2_dzk_cp866.in4", True)
            Assert.Equal(2, f.mData.Tables("parcel").Rows.Count)
            Assert.Equal(win, texts(), StringComparer.CurrentCultureIgnoreCase)
            Assert.Contains("ТОВ Світанок", texts().Last())
            Open(f, "a_mode2_dzk.in4", add:=True)
            Assert.Equal(4, f.mData.Tables("parcel").Rows.Count)
            Assert.Equal(9, f.mData.Tables("pkt").Rows.Count)
        End Using
    End Sub

    ' J1 lease (issue 8): NO/AO/KO/PO become one orenda row of the parcel, which SaveFileRegion
    ' (registered copies, Записати in the Район view) writes back as ON/OA/OP/OK.
    <Fact>
    Public Sub LeaseIsReadAndWrittenByRegion()
        Using f As New frmMain
            f.Show()
            Open(f, "a_mode2_dzk.in4")
            Dim o As DataRow = f.mData.Tables("orenda").Rows.Cast(Of DataRow).Single()
            Assert.Equal(f.mData.Tables("parcel").Select("sc='0010045'")(0)("id"), o("parcel_id"))
            Assert.Equal({"ТОВ Агрофірма Колос", "34567890", "ДОГ,01.02.2008,5 років"}, {o("nm"), o("kf"), o("pp")})
            Assert.StartsWith("804,-,Київська обл.,Васильківський р-н,м. Васильків", CStr(o("au")))
            Dim lines() As String = Written(f, "SaveFileRegion").ToArray()
            Assert.Equal({"ON=""ТОВ Агрофірма Колос"",", "OA=""" & CStr(o("au")) & """,", "OP=""ДОГ,01.02.2008,5 років"",", "OK=""34567890"","},
                         lines.SkipWhile(Function(l) Not l.StartsWith("ON=")).Take(4))
            Assert.Equal(1, lines.Count(Function(l) l.StartsWith("ON=")))
        End Using
    End Sub

    ' J3, registered copies: each writer's file opens again with the same parcels (SaveFile keeps
    ' the last 4 digits of a 7-digit SC), owners, areas and parts.
    <Theory, InlineData("SaveFile"), InlineData("SaveFileRegion"), InlineData("SaveFileDZK")>
    Public Sub WrittenFileReadsBack(ByVal writer As String)
        Using f As New frmMain
            f.Show()
            Open(f, "a_mode2_dzk.in4")
            Written(f, writer)
            Dim back As DataSet = f.mData.Clone()
            For Each file As String In IO.Directory.GetFiles(sMainPathFiles)
                If Not file.EndsWith("_sm.in4") Then GetFileAttr(back, file, f, 2)
            Next
            For Each p As DataRow In f.mData.Tables("parcel").Rows
                Dim b As DataRow = Rows(back, "parcel", "sc LIKE '%" & CStr(p("sc")).Substring(3) & "'").Single()
                Assert.Equal(CDbl(p("area")), CDbl(b("area")), 3)
                Assert.Equal(Col(f.mData, "ownship", "parcel_id=" & p("id"), "nm"), Col(back, "ownship", "parcel_id=" & b("id"), "nm"))
                Assert.Equal(Col(f.mData, "part", "parcel_id=" & p("id"), "area"), Col(back, "part", "parcel_id=" & b("id"), "area"))
                Assert.Equal(5, Rows(back, "point", "obj_type=1 And obj_id=" & b("id")).Length)
            Next
        End Using
    End Sub

    ' J3, a parcel without points (its boundary points and land parts removed), the first or a
    ' later one, in work or out: each writer and trial listing gives it no point lines, neither
    ' the previous object's points nor a stop, so its point lines are those written without it.
    <Theory,
        InlineData("SaveFile", "a_mode2_dzk.in4", "0010046", ""),
        InlineData("SaveFileSm", "b_mode1_district.in4", "0010046", ""),
        InlineData("SaveFileSm", "b_mode1_district.in4", "0010046", "0010045"),
        InlineData("SaveFileRegion", "a_mode2_dzk.in4", "0010046", ""),
        InlineData("SaveFileRegion", "b_mode1_district.in4", "0010046", ""),
        InlineData("SaveFileDZK", "a_mode2_dzk.in4", "0010046", ""),
        InlineData("SaveFileTr", "a_mode2_dzk.in4", "0010046", ""),
        InlineData("SaveFileDZKtr", "a_mode2_dzk.in4", "0010045", ""),
        InlineData("SaveFileDZKtr", "a_mode2_dzk.in4", "0010046", "")>
    Public Sub ParcelWithoutPointsGetsNoPointLines(ByVal writer As String, ByVal file As String, ByVal sc As String, ByVal outOfWork As String)
        Using f As New frmMain
            f.Show()
            Open(f, file)
            For Each p As DataRow In Rows(f.mData, "parcel", "sc='" & outOfWork & "'")
                p("actual") = False
            Next
            Dim parcel As DataRow = Rows(f.mData, "parcel", "sc='" & sc & "'").Single()
            For Each r As DataRow In Rows(f.mData, "point", "obj_type=1 And obj_id=" & parcel("id")).Concat(Rows(f.mData, "part", "parcel_id=" & parcel("id")))
                r.Delete()
            Next
            Dim points As Func(Of List(Of String)) = Function() Written(f, writer).FindAll(Function(l) l.StartsWith("N="))
            Dim withIt As List(Of String) = points()
            parcel.Delete()
            Assert.Equal(points(), withIt)
        End Using
    End Sub

    ' J3, SaveFileDZK: a neighbour's points (NB) start where it leaves the run that it shares with
    ' the parcel's boundary, not with the parcel's last land part: at point 8, moved off the grid
    ' or left on it, where the two outlines meet along an axis.
    <Theory, InlineData(540990.0), InlineData(541000.0)>
    Public Sub DZKNeighbourStartsFromParcelBoundary(ByVal x8 As Double)
        Using f As New frmMain
            f.Show()
            Open(f, "a_mode2_dzk.in4")
            Rows(f.mData, "pkt", "pn='8'").Single()("x") = x8
            Dim lines As List(Of String) = Written(f, "SaveFileDZK")
            Assert.StartsWith("N=1,NP=""8"",", lines.Skip(lines.IndexOf("NB,")).First(Function(l) l.StartsWith("N=")))
        End Using
    End Sub

    ' J3: a writer that cannot write its file (the folder chosen is gone) passes the error on to
    ' Записати, which then does not report the files as saved.
    <Theory, InlineData("SaveFileRegion"), InlineData("SaveFileDZK")>
    Public Sub WriterPassesFailureOn(ByVal writer As String)
        Using f As New frmMain
            f.Show()
            Open(f, "a_mode2_dzk.in4")
            sMainPathFiles = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
            Dim e As Exception = Assert.ThrowsAny(Of Exception)(Sub() Ui.Answer(Sub() Write(f, writer), If(writer = "SaveFileRegion", {Ui.Click("No")}, {})))
            Assert.IsAssignableFrom(Of IO.IOException)(e.InnerException)
        End Using
    End Sub

    ' J3, the trial: Записати writes nothing but lists the lines in frmLst, in the ДЗК view
    ' (SaveFileDZKtr) the parcels in work only, in the Район view (SaveFileTr) all of them.
    <Theory, InlineData(2, False), InlineData(1, True)>
    Public Sub SaveInTrialListsLines(ByVal view As Byte, ByVal listsOutOfWork As Boolean)
        Using f As New frmMain
            f.Show()
            Open(f, "b_mode1_district.in4")
            CurrentButton = view
            Dim lines As List(Of String) = Saved(f)
            Assert.Contains("NM=""Іваненко Іван Іванович"",", lines)
            Assert.Contains("AS=2.0000,", lines)
            Assert.Contains("KF=""2345678901"",", lines)
            Assert.Equal(listsOutOfWork, lines.Any(Function(t) t.Contains("SC=""0010046""")))
        End Using
    End Sub

    ''' <summary>Файл → Завантажити файл з кад.номерами (button bGetKK) with c_cadnum.in4, as WIN.</summary>
    Private Shared Sub GetKK(ByVal f As frmMain)
        Ui.Answer(Sub() f.bGetKK.PerformClick(), Ui.FileName(Ui.Data("c_cadnum.in4")),
                  Ui.Fill(Sub(p) CType(p, frmPage).rbAdd.Checked = False, "bOk"), Ui.Click("OK"))
    End Sub

    ' J4: the cadastral numbers file goes into DataReg, not into the parcels worked on; its dialog
    ' offers *.in4 files again after an ART import set it to *.art.
    <Fact>
    Public Sub GetKKLoadsNumbersFile()
        Using f As New frmMain
            f.Show()
            Art(f)
            GetKK(f)
            Assert.StartsWith("Файли IN4 |*.in4", f.OpenFileDialog1.Filter)
            Assert.Equal({"3221410100:01:001:0045", "3221410100:01:001:0046"}, From r As DataRow In f.DataReg.Tables("parcel").Rows Select r("kk"))
            Assert.Equal(2, f.DataReg.Tables("ownship").Rows.Count)
            Assert.Equal(1, f.mData.Tables("parcel").Rows.Count)
        End Using
    End Sub

    ' J5: bSetKK lists the numbers file's owners in frmKK; the row double-clicked gives its KK to
    ' the selected parcel.
    <Fact>
    Public Sub SetKKTakesPickedNumber()
        Using f As New frmMain
            f.Show()
            Open(f, "a_mode2_dzk.in4")
            GetKK(f)
            f.lstDil.Items(0).Selected = True
            Dim listed As Integer
            Ui.Answer(Sub() f.bSetKK.PerformClick(),
                      Sub(k)
                          Dim lst As ListView = CType(k, frmKK).lst
                          listed = lst.Items.Count
                          lst.Items(1).Selected = True
                          Ui.Raise(lst, "OnDoubleClick", EventArgs.Empty)
                      End Sub)
            Assert.Equal(2, listed)
            Assert.Equal("3221410100:01:001:0046", f.mData.Tables("parcel").Select("id=" & f.lstDil.Items(0).Tag)(0)("kk"))
        End Using
    End Sub

    ' J6: Вихід ends the whole process (End), so it runs in a child process: the test runner again,
    ' on this test alone, which there presses Вихід; the child ends before its runner reports.
    <Fact>
    Public Sub ExitEndsTheProgram()
        If Environment.GetEnvironmentVariable("FILETESTS_EXIT") IsNot Nothing Then
            Dim f As New frmMain
            f.Show()
            f.mnuExit.PerformClick()
            Return
        End If
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim si As New Diagnostics.ProcessStartInfo("mono", """" & IO.Path.Combine(dir, "xunit.console.exe") & """ """ & IO.Path.Combine(dir, "tests.dll") &
                                                   """ -noshadow -method tests.FileTests.ExitEndsTheProgram") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        si.EnvironmentVariables("FILETESTS_EXIT") = "1"
        Using c As Diagnostics.Process = Diagnostics.Process.Start(si)
            Dim out As String = c.StandardOutput.ReadToEnd()
            Assert.True(c.WaitForExit(60000))
            Assert.Equal(0, c.ExitCode)
            Assert.Contains("Starting:    tests", out)
            Assert.DoesNotContain("Finished", out)
        End Using
    End Sub

    ''' <summary>Файл → Імпорт → *.ART with parcel.art (or the file given), as WIN.</summary>
    Private Shared Sub Art(ByVal f As frmMain, Optional ByVal file As String = Nothing)
        Ui.Answer(Sub() f.mnuArt.PerformClick(), Ui.FileName(If(file, Ui.Data("parcel.art"))),
                  Ui.Fill(Sub(p) CType(p, frmPage).rbAdd.Checked = False, "bOk"))
    End Sub

    ''' <summary>Файл → Записати in the trial: the lines that frmLst lists.</summary>
    Private Shared Function Saved(ByVal f As frmMain) As List(Of String)
        f.mnuFSave.PerformClick()
        Dim l As frmLst = Application.OpenForms.OfType(Of frmLst)().Single()
        Saved = (From i As ListViewItem In l.lstFile.Items Select i.Text).ToList()
        l.Close()
    End Function

    ''' <summary>The lines that a writer gives: those of the files that it writes into a new folder
    ''' (SaveFile and SaveFileSm as out.in4 there), its question answered No; in the trial those
    ''' that Записати lists in the Район view (SaveFileTr) or the ДЗК view (SaveFileDZKtr).</summary>
    Private Shared Function Written(ByVal f As frmMain, ByVal writer As String) As List(Of String)
        If writer = "SaveFileTr" Or writer = "SaveFileDZKtr" Then
            CurrentButton = If(writer = "SaveFileTr", 1, 2)
            Return Saved(f)
        End If
        sMainPathFiles = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim path() As Object = If(writer = "SaveFile" Or writer = "SaveFileSm", {IO.Path.Combine(sMainPathFiles, "out.in4")}, {})
        Ui.Answer(Sub() Write(f, writer, path), If(writer = "SaveFile" Or writer = "SaveFileRegion", {Ui.Click("No")}, {}))
        Return (From p In IO.Directory.GetFiles(sMainPathFiles) Order By p From l In IO.File.ReadAllLines(p, Text.Encoding.GetEncoding(1251)) Select l).ToList()
    End Function

    ' J2: one parcel per ART file, its owner from line 1, its 4 named points as the boundary,
    ' listed in lstKoord once the parcel is selected; Записати in the Район view that the import
    ' leaves, then in ДЗК once the parcel is in work, where its SC "1" gives BC "001". The same
    ' with CR LF line ends: the "///" marker still ends the points.
    <Theory, InlineData(vbLf), InlineData(vbCrLf)>
    Public Sub ImportArtMakesParcelWithBoundary(ByVal lineEnd As String)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "parcel_eol.art")
        Dim enc As Text.Encoding = Text.Encoding.GetEncoding(1251)
        IO.File.WriteAllText(file, IO.File.ReadAllText(Ui.Data("parcel.art"), enc).Replace(vbLf, lineEnd), enc)
        Using f As New frmMain
            f.Show()
            Art(f, file)
            Assert.Equal(1, f.mData.Tables("parcel").Rows.Count)
            Assert.Equal(4, f.mData.Tables("pkt").Rows.Count)
            Assert.Equal(4, f.mData.Tables("point").Rows.Count)
            Assert.Equal(20000, CDbl(f.mData.Tables("parcel").Rows(0)("area")), 3)
            Assert.Equal("Коваленко Петро Степанович", f.mData.Tables("ownship").Rows(0)("nm"))
            Assert.False(f.prBar.Visible)
            f.lstDil.Items(0).Selected = True
            Assert.Equal({"541000", "541100", "541100", "541000"}, From i As ListViewItem In f.lstKoord.Items Select i.SubItems(1).Text)
            Assert.Equal({"1", "2", "3", "5"}, Col(f.mData, "pkt", "", "pn"))
            Assert.True(f.cMnuR.Checked)
            Assert.Contains("N=2,NP=""2"",X=541100.00,Y=375000.00,MX=0.00,MY=0.00,", Saved(f))
            MainWindowTests.Press(f.tbInfo, f.tbDzk)
            MainWindowTests.Press(f.tbServ, f.bIn)
            Assert.Contains("BC=""001"",", Saved(f))
        End Using
    End Sub
End Class
