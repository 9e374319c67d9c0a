' A dialog collects one record's fields and, on OK, joins them into a single comma-separated
' string in sValue. Cancel and Load both set sValue to an empty string, so an empty value tells
' the caller nothing was confirmed. bOk_Click fills blank boxes with "-", or with today's date for
' the date box, before building the string. Two check boxes each pick one letter. Key-press
' handlers limit the date, amount and identifier boxes to digits and a few separators.
Partial Public Class frmLM
Public chrType, chrPidst As Char

Public Sub New()
    InitializeComponent()
End Sub

Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' An empty string marks the dialog as closed without a value.
    sValue = ""
    Me.Close()
End Sub

Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
    ' A blank field becomes "-" so that every field still holds its position in the
    ' comma-separated result.
    If tKode.Text.Trim.Length = 0 Then tKode.Text = "-"
    ' Format pads the day and month to two digits, so day 5 becomes "05".
    If tDate.Text.Trim.Length = 0 Then tDate.Text = _
        Format(Now.Day, "00") & "/" & _
        Format(Now.Month, "00") & "/" & _
        Format(Now.Year, "0000")
    If tRegNum.Text.Trim.Length = 0 Then tRegNum.Text = "-"
    If tEval.Text.Trim.Length = 0 Then tEval.Text = "-"
    If tIdent.Text.Trim.Length = 0 Then tIdent.Text = "-"
    If Post.Checked = True Then
        chrType = "П"
    Else : chrType = "С"
    End If
    If Dog.Checked = True Then
        chrPidst = "Д"
    Else : chrPidst = "Р"
    End If
    ' Fields go out in this order: code, type letter, basis letter, date, registration number,
    ' identifier, amount. A decimal comma becomes a point and a comma in text a space.
    sValue = tKode.Text.Replace(",", " ") & "," & chrType & "," & chrPidst & "," & _
    tDate.Text & "," & tRegNum.Text.Replace(",", " ") & "," & tIdent.Text & "," & tEval.Text.Replace(",", ".")
    Me.Close()
End Sub

Private Sub frmLM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' This reset runs on every load, so a value from an earlier showing is not returned.
    sValue = ""
End Sub

Private Sub tEval_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tEval.TextChanged

End Sub

Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDate.TextChanged

End Sub

Private Sub tDate_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress
    Select Case Asc(e.KeyChar)
        ' Setting Handled to True drops the key; only digits, Backspace and "/" get through.
        Case Asc("0"), Asc("1"), Asc("2"), Asc("3"), Asc("4"), Asc("5"), Asc("6"), Asc("7"), Asc("8"), Asc("9"), Asc(vbBack), Asc("/") : e.Handled = False
        Case Else : e.Handled = True
    End Select
End Sub

Private Sub tEval_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tEval.KeyPress
    Select Case Asc(e.KeyChar)
        ' Both a comma and a point are accepted; bOk_Click turns commas into points, so "12,5" is
        ' sent as "12.5".
        Case Asc("0"), Asc("1"), Asc("2"), Asc("3"), Asc("4"), Asc("5"), Asc("6"), Asc("7"), Asc("8"), Asc("9"), Asc(vbBack), Asc(",") : e.Handled = False
        Case Asc(".") : e.Handled = False
        Case Else : e.Handled = True
    End Select
End Sub

Private Sub tIdent_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tIdent.KeyPress
    Select Case Asc(e.KeyChar)
        ' Only digits and Backspace pass, so typing cannot put a comma into a field that bOk_Click
        ' does not clean.
        Case Asc("0"), Asc("1"), Asc("2"), Asc("3"), Asc("4"), Asc("5"), Asc("6"), Asc("7"), Asc("8"), Asc("9"), Asc(vbBack) : e.Handled = False
        Case Else : e.Handled = True
    End Select
End Sub
End Class
