''' <summary>
''' Builds a seven-field comma-separated record in the shared sValue. Load and Button1 set sValue to
''' empty, so a form closed without OK returns nothing. OK turns the pt1 and pr1 radio choices into
''' one-letter codes and writes "-" back into each blank text box so that no field is empty. It then
''' joins the fields in this order: pt1 code, registration date, number, pr1 code, part, start date,
''' end date.
''' </summary>
Public Class frmEV

    Private Sub frmEV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sValue = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sValue = ""
        Me.Close()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        Dim r1 As String
        If pt1.Checked Then
            r1 = "З"
        Else
            r1 = "Р"
        End If
        Dim r2 As String
        If pr1.Checked Then
            r2 = "З"
        Else
            r2 = "М"
        End If

        If tRegtDate.Text.Trim.Length = 0 Then tRegtDate.Text = "-"
        If tRegNum.Text.Trim.Length = 0 Then tRegNum.Text = "-"
        If tPart.Text.Trim.Length = 0 Then tPart.Text = "-"
        If tStartDate.Text.Trim.Length = 0 Then tStartDate.Text = "-"
        If tEndDate.Text.Trim.Length = 0 Then tEndDate.Text = "-"
        ' A decimal comma in tPart becomes a point and a comma in tRegNum a space, so the fields stay seven.
        sValue = r1 & "," & tRegtDate.Text & "," & tRegNum.Text.Replace(",", " ") & "," & r2 & "," & tPart.Text.Replace(",", ".") & "," & tStartDate.Text & "," & tEndDate.Text

        Me.Close()
    End Sub

End Class
