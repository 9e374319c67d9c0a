''' <summary>
''' Dialog that builds one four-field comma-separated record in the shared sValue. The first field
''' is a letter picked by radio button t1, followed by a date from tDate, a number from tEval and
''' free text from tPib. Key filters limit what the date and number boxes accept. OK fills empty
''' fields with defaults and closes, while Button1 closes with sValue empty.
''' </summary>
Public Class frmTM

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmTM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing sValue here means that any close other than OK leaves the caller an empty
        ' string.
        sValue = ""
    End Sub

    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress
        ' Only digits (48–57), backspace (8) and slash (47) get through; any other key is
        ' swallowed by setting Handled.
        Select Case (Asc(e.KeyChar))
            Case 48 To 57, 8
            Case 47
            Case Else
                e.Handled = True
                Exit Sub
        End Select
        e.Handled = False
    End Sub

    Private Sub tEval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tEval.KeyPress
        ' Only digits, backspace, comma (44) and point (46) get through, so the value may use
        ' either decimal separator.
        Select Case (Asc(e.KeyChar))
            Case 48 To 57, 8
            Case 44, 46
            Case Else
                e.Handled = True
                Exit Sub
        End Select
        e.Handled = False
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Text shorter than 9 characters is replaced with today's date as dd/MM/yyyy, e.g.
        ' "1/2/2024" (8 characters) is replaced, while "01/02/2024" (10 characters) is kept.
        If tDate.Text.Length < 9 Then
            tDate.Text = Format(Now.Day, ("00")) & "/" & Format(Now.Month, ("00")) & "/" & Format(Now.Year, "0000")
        End If
        ' Empty fields become "-" so that no part of the record is blank.
        If tEval.Text.Length = 0 Then tEval.Text = "-"
        If tPib.Text.Length = 0 Then tPib.Text = "-"

        Dim iRez As Char
        ' Checked t1 gives "Н" as the first field, otherwise "Е".
        If t1.Checked = True Then
            iRez = "Н"
        Else
            iRez = "Е"
        End If
        ' A decimal comma in tEval becomes a point and a comma in tPib a space, so the fields stay four.
        sValue = iRez & "," & tDate.Text & "," & tEval.Text.Replace(",", ".") & "," & tPib.Text.Replace(",", " ")
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sValue = "" : Me.Close()
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
