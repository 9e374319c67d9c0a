' A small input form gathers ten registration details and hands them back through the shared
' variable sValue as one comma-separated line. Load empties sValue. bOk fills blank boxes with
' defaults, turns stray commas into spaces or points, and builds the line. Button1 clears sValue
' before closing, so a caller gets an empty string whenever the form closes without bOk. KeyPress
' handlers limit what the date, area and valuation boxes accept.
Option Explicit On 
Option Strict On

Public Class frmSL
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Blank text fields get a dash, so no field in the joined line is left empty.
        If tUser.Text.Trim.Length = 0 Then tUser.Text = "-"
        If tUserKode.Text.Trim.Length = 0 Then tUserKode.Text = "-"
        ' A date that is not exactly ten characters long, the length of dd/MM/yyyy, is replaced by
        ' today's date with zero-padded parts, so day 5 of month 3 becomes 05/03 followed by the
        ' four-digit year.
        If tRegDate.Text.Trim.Length <> 10 Then _
                        tRegDate.Text = Format(Now.Day, "00") & "/" & Format(Now.Month, "00") & "/" & Format(Now.Year, "0000")

        If tRegNum.Text.Trim.Length = 0 Then tRegNum.Text = "-"
        ' Numeric fields default to zero instead of a dash, with four decimals for area and two
        ' for valuation.
        If tArea.Text.Trim.Length = 0 Then tArea.Text = "0.0000"
        If tEval.Text.Trim.Length = 0 Then tEval.Text = "0.00"

        If tEvalN.Text.Trim.Length = 0 Then tEvalN.Text = "-"
        If tEvalV.Text.Trim.Length = 0 Then tEvalV.Text = "-"
        If tEvalI.Text.Trim.Length = 0 Then tEvalI.Text = "-"

        ' Field order is fixed: owner, code, date, number, area unit, area, valuation, then
        ' tEvalN, tEvalV, tEvalI. A decimal comma becomes a point and a comma in text a space, so
        ' the fields stay ten.
        sValue = tUser.Text.Replace(",", " ") & "," & tUserKode.Text.Replace(",", " ") & "," & _
                        tRegDate.Text & "," & tRegNum.Text.Replace(",", " ") & "," & _
                        SetAreaUnit(rGa.Checked) & "," & tArea.Text.Replace(",", ".") & "," & tEval.Text.Replace(",", ".") & "," & _
                        tEvalN.Text.Replace(",", " ") & "," & tEvalV.Text.Replace(",", " ") & "," & tEvalI.Text.Replace(",", " ")

        ' The result leaves the form only through sValue, so it must be set before closing.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gives the unit token for the fifth field: hectares when rGa is checked, square metres
    ''' otherwise.
    ''' </summary>
    Private Function SetAreaUnit(ByVal ga As Boolean) As String
        If ga Then
            Return "га."
        Else
            Return "кв.м"
        End If
    End Function

    Private Sub tIdent_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            Case 48 To 57
            Case 8 : GoTo d1
            Case Else
                e.Handled = True : Exit Sub
        End Select
d1:
        e.Handled = False : Exit Sub
    End Sub

    Private Sub frmSL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Because sValue is reset here, closing the window any way other than bOk leaves it empty.
        sValue = ""
    End Sub

    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tRegDate.TextChanged

    End Sub

    ''' <summary>
    ''' Accepts digits and slash (codes 47 to 57) plus backspace (8). Any other key is swallowed by
    ''' setting Handled to True, and both accepted branches end with Handled set to False.
    ''' </summary>
    Private Sub tDate_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tRegDate.KeyPress
        Select Case Asc(e.KeyChar)
            Case 47 To 57
            Case 8 : GoTo d1
            Case Else
                e.Handled = True : Exit Sub
        End Select
d1:
        e.Handled = False : Exit Sub
    End Sub

    Private Sub tPart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tArea.TextChanged

    End Sub

    ''' <summary>
    ''' Digits, comma, period and backspace pass; bOk writes either separator as a point.
    ''' </summary>
    Private Sub tPart_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tArea.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 44, 46
            Case 8 : GoTo d1
            Case Else
                e.Handled = True : Exit Sub
        End Select
d1:
        e.Handled = False : Exit Sub
    End Sub

    Private Sub tEval_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tEval.TextChanged

    End Sub

    ''' <summary>
    ''' Uses the same filter as tPart_KeyPress: comma (44), period (46), digits and backspace.
    ''' </summary>
    Private Sub tEval_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tEval.KeyPress
        Select Case Asc(e.KeyChar)
            Case 44, 46, 48 To 57
            Case 8 : GoTo d1
            Case Else
                e.Handled = True : Exit Sub
        End Select
d1:
        e.Handled = False : Exit Sub

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty sValue tells the caller the form was cancelled.
        sValue = "" : Me.Close()
    End Sub

End Class
