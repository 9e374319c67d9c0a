''' <summary>
''' Edits a five-part comma record and hands the result back through the shared sValue. sValue ends
''' up empty unless OK is pressed.
''' </summary>
Public Class frmAD

    Private Sub frmAD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sValue = ""
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Returns an empty string, which the caller then stores as the record.
        sValue = ""
        Me.Close()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Empty parts become "-", and commas inside a part become spaces. For example, a house of
        ' "12,a" becomes "12 a", so the result always splits back into five fields.
        If tNp.Text.Length = 0 Then
            tNp.Text = "-"
        End If
        If tRName.Text.Length = 0 Then
            tRName.Text = "-"
        End If
        If tHouse.Text.Length = 0 Then
            tHouse.Text = "-"
        End If
        If tKorp.Text.Length = 0 Then
            tKorp.Text = "-"
        End If
        If tRoom.Text.Length = 0 Then
            tRoom.Text = "-"
        End If

        'контроль значений
        sValue = tNp.Text.Replace(",", " ") & "," & tRName.Text.Replace(",", " ") & "," & tHouse.Text.Replace(",", " ") & "," & tKorp.Text.Replace(",", " ") & "," & tRoom.Text.Replace(",", " ")
        Me.Close()
    End Sub
End Class
