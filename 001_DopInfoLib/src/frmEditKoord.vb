Public Class frmEditKoord

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        Try
            ' On a parse error the form still closes, and nx may already hold the new X while ny
            ' stays unchanged.
            nx = CDbl(tX.Text)
            ny = CDbl(tY.Text)
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Обмінний файл")
        End Try

        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        nx = ddx
        ny = ddy
        Me.Close()
    End Sub
End Class
