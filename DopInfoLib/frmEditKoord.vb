Public Class frmEditKoord

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        Try
            ' On a parse error the form stays open, and nx goes back to the old X, so the caller
            ' never sees only one of the two new values.
            nx = CDbl(tX.Text)
            ny = CDbl(tY.Text)
        Catch
            nx = ddx
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Обмінний файл")
            Exit Sub
        End Try

        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        nx = ddx
        ny = ddy
        Me.Close()
    End Sub
End Class
