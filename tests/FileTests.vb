Public Class FileTests
    ''' <summary>Файл → Відкрити: the file dialog, then the code page dialog.</summary>
    Friend Shared Sub Open(ByVal f As frmMain, ByVal file As String, Optional ByVal dos As Boolean = False)
        Ui.Answer(Sub() f.mnuFOpen.PerformClick(), Ui.FileName(Ui.Data(file)),
                  Ui.Fill(Sub(p) CType(p, frmPage).rbAdd.Checked = dos, "bOk"), Ui.Click("No"))
    End Sub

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

    ' J2: one parcel per ART file, its owner from line 1, its 4 points as the boundary.
    <Fact>
    Public Sub ImportArtMakesParcelWithBoundary()
        Using f As New frmMain
            f.Show()
            Ui.Answer(Sub() f.mnuArt.PerformClick(), Ui.FileName(Ui.Data("parcel.art")),
                      Ui.Fill(Sub(p) CType(p, frmPage).rbAdd.Checked = False, "bOk"))
            Assert.Equal(1, f.mData.Tables("parcel").Rows.Count)
            Assert.Equal(4, f.mData.Tables("pkt").Rows.Count)
            Assert.Equal(4, f.mData.Tables("point").Rows.Count)
            Assert.Equal(20000, CDbl(f.mData.Tables("parcel").Rows(0)("area")), 3)
            Assert.False(f.prBar.Visible)
        End Using
    End Sub
End Class
