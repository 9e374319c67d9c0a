''' <summary>
''' Collects one record's fields (a code, a one-letter type, a date, a number, a session and a
''' convocation) and, on OK, joins them into a comma-separated string stored in NewValue and mainVal
''' before closing. The code can be picked through frmTerra, the type is set from cmbTypeR, and
''' KeyPress handlers limit what can be typed into each box. Cancel empties NewValue instead, while
''' OK always yields at least five commas, so a caller reading NewValue afterwards can tell the two
''' outcomes apart.
''' </summary>
Public Class frmPidst
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    Private Sub bR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bR.Click
        Dim tv As New frmTerra

        ' ShowDialog blocks until frmTerra closes, so tmpValue is read only after that form has
        ' finished and is then copied into the code box.
        tv.iOper = 2

        tv.ShowDialog(Me)

        tRadaKode.Text = tmpValue
    End Sub

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        ' Only NewValue is cleared here; mainVal keeps whatever it held before.
        NewValue = ""
        Me.Close()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click

        ' Empty session, number and convocation boxes become "0" so each of those fields has a
        ' value; the code and type boxes get no default and may leave empty fields.
        If tSes.Text.Length = 0 Then tSes.Text = "0"
        ' A date shorter than 9 characters is replaced by today's date as dd/MM/yyyy, with Format
        ' padding day 5 to "05". For example, "1/2/2024" (8 characters) is replaced, but
        ' "1/02/2024" (9) is kept.
        If tDate.Text.Length < 9 Then tDate.Text = Format(Now.Day, "00") & "/" & Format(Now.Month, "00") & "/" & Format(Now.Year, "0000")
        If tSkl.Text.Length = 0 Then tSkl.Text = "0"

        If tNum.Text.Length = 0 Then tNum.Text = "0"

        ' Produces six comma-separated fields in this fixed order: code, type, date, number,
        ' session, convocation. A comma typed into the number, session or convocation becomes a
        ' space, so it shifts no later field.
        NewValue = tRadaKode.Text & "," & tRType.Text & "," & tDate.Text.Replace(".", "/") & "," & tNum.Text.Replace(",", " ") & "," & tSes.Text.Replace(",", " ") & "," & tSkl.Text.Replace(",", " ")
        mainVal = NewValue

        Me.Close()

    End Sub

    Private Sub tSes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tSes.TextChanged


    End Sub

    Private Sub tSes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tSes.KeyPress
        Dim KeybA As Integer = Asc(e.KeyChar)
        ' Only digits (codes 48 to 57) and backspace (8) pass; marking any other key handled drops
        ' it.
        If KeybA >= 48 And KeybA <= 57 Then
        ElseIf KeybA = 8 Then
        Else
            e.Handled = True
            Exit Sub
        End If

        e.Handled = False
    End Sub


    Private Sub cmbTypeR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeR.SelectedIndexChanged
        ' Index 0 gives "Р"; every other index, including -1 when the selection is cleared, gives
        ' "В".
        If cmbTypeR.SelectedIndex = 0 Then
            tRType.Text = "Р"
        Else
            tRType.Text = "В"
        End If

    End Sub

    Private Sub frmPidst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDate.TextChanged

    End Sub

    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress
        Dim KeybA As Integer = Asc(e.KeyChar)
        ' This is the same filter as the session box, plus code 47 (the slash), so dates can be
        ' typed with separators.
        If KeybA >= 48 And KeybA <= 57 Then
        ElseIf KeybA = 8 Then
        ElseIf KeybA = 47 Then
        Else
            e.Handled = True
            Exit Sub
        End If

        e.Handled = False
    End Sub

    Private Sub tSkl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tSkl.KeyPress
        Dim KeybA As Integer = Asc(e.KeyChar)
        ' This box accepts only digits and backspace, as in the session box.
        If KeybA >= 48 And KeybA <= 57 Then
        ElseIf KeybA = 8 Then
        Else
            e.Handled = True
            Exit Sub
        End If

        e.Handled = False
    End Sub

    Private Sub tRadaKode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tRadaKode.TextChanged

    End Sub

    Private Sub tRadaKode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tRadaKode.KeyPress
        Dim KeybA As Integer = Asc(e.KeyChar)
        ' This box accepts only digits and backspace, so a code typed by hand cannot carry a comma
        ' into the joined string.
        If KeybA >= 48 And KeybA <= 57 Then
        ElseIf KeybA = 8 Then
        Else
            e.Handled = True
            Exit Sub
        End If

        e.Handled = False
    End Sub

    Private Sub tRType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tRType.TextChanged

    End Sub

    Private Sub tRType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tRType.KeyPress
        Dim KeybA As Integer = Asc(e.KeyChar)
        ' Only key codes 194 and 208 and backspace pass; every other key is dropped.
        If KeybA = 194 Then
        ElseIf KeybA = 8 Then
        ElseIf KeybA = 208 Then
        Else
            e.Handled = True
            Exit Sub
        End If

        e.Handled = False
    End Sub
End Class
