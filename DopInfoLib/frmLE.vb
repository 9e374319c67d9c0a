''' <summary>
''' A modal dialog collects thirteen text values and joins them into one comma-separated line in
''' sValue. Loading the form clears sValue, and Cancel clears it again. Only OK fills it: blank
''' fields get defaults first, and the form then closes. The key-press handlers limit what can be
''' typed in the date and number boxes. A lookup button opens frmKls and copies back tmpValue, if it
''' is non-empty, into the type field.
''' </summary>
Public Class frmLE


    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Blank text fields become "-" so that no position in the joined line is empty.
        If (Me.tUser.Text.Trim.Length = 0) Then
            Me.tUser.Text = "-"
        End If

        If (Me.tUserKode.Text.Trim.Length = 0) Then
            Me.tUserKode.Text = "-"
        End If

        If (Me.tRisType.Text.Trim.Length = 0) Then
            Me.tRisType.Text = "-"
        End If

        ' Only the length is checked, not whether the text is a real date. For example, "5/3/2024"
        ' has 8 characters, so it is replaced with today's date as dd/MM/yyyy.
        If (Me.tRisDate.Text.Trim.Length <> 10) Then
            Me.tRisDate.Text = Format(Now.Day, "00") & "/" & Format(Now.Month, "00") & "/" & Format(Now.Year, "0000")
        End If

        If (Me.tRisNum.Text.Trim.Length = 0) Then
            Me.tRisNum.Text = "-"
        End If

        If (Me.tRegDate.Text.Trim.Length <> 10) Then
            Me.tRegDate.Text = Format(Now.Day, "00") & "/" & Format(Now.Month, "00") & "/" & Format(Now.Year, "0000")
        End If

        If (Me.tRegNum.Text.Trim.Length = 0) Then
            Me.tRegNum.Text = "-"
        End If

        ' Numeric fields default to zero, with the same decimal places the output uses: four for
        ' area and two for evaluation.
        If (Me.tArea.Text.Trim.Length = 0) Then
            Me.tArea.Text = "0.0000"
        End If

        If (Me.tEval.Text.Trim.Length = 0) Then
            Me.tEval.Text = "0.00"
        End If

        If (Me.tEvalN.Text.Trim.Length = 0) Then
            Me.tEvalN.Text = "-"
        End If

        If (Me.tEvalV.Text.Trim.Length = 0) Then
            Me.tEvalV.Text = "-"
        End If

        If (Me.tEvalI.Text.Trim.Length = 0) Then
            Me.tEvalI.Text = "-"
        End If


        ' Fields are positional, thirteen in all, with the area unit between the registration
        ' number and the area. For example, a blank form with rGa unchecked gives
        ' "-,-,-,05/03/2024,-,05/03/2024,-,кв.м,0.0000,0.00,-,-,-" on 5 March 2024. A decimal comma
        ' becomes a point and a comma in text a space, so the fields stay thirteen.
        sValue = Me.tUser.Text.Replace(",", " ") & "," & Me.tUserKode.Text.Replace(",", " ") & "," & Me.tRisType.Text.Replace(",", " ") & "," & Me.tRisDate.Text.Replace(",", " ") & "," & _
                    Me.tRisNum.Text.Replace(",", " ") & "," & Me.tRegDate.Text & "," & Me.tRegNum.Text.Replace(",", " ") & "," & SetAreaUnit(Me.rGa.Checked) & "," & _
                    Me.tArea.Text.Replace(",", ".") & "," & Me.tEval.Text.Replace(",", ".") & "," & Me.tEvalN.Text.Replace(",", " ") & "," & Me.tEvalV.Text.Replace(",", " ") & "," & Me.tEvalI.Text.Replace(",", " ")

        Me.Close()
    End Sub

    ''' <summary>
    ''' The rGa check box picks hectares; otherwise the unit is square metres.
    ''' </summary>
    Private Function SetAreaUnit(ByVal ga As Boolean) As String
        If (ga) Then Return "га."
        Return "кв.м"
    End Function

    ''' <summary>
    ''' Digits and backspace (code 8) pass through; every other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub tIdent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim intAsc As Integer

        intAsc = Asc(e.KeyChar)

        If (intAsc >= Asc("0") And intAsc <= Asc("9")) Then
            e.Handled = False

        ElseIf (intAsc = 8) Then
            e.Handled = False

        Else

            e.Handled = True
        End If
    End Sub


    Private Sub frmLE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' sValue is cleared on each load, so a value left from an earlier use of the form cannot
        ' be read as this dialog's result.
        sValue = ""
    End Sub

    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tRegDate.TextChanged
    End Sub

    
    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tRegDate.KeyPress
        Dim intAsc As Integer

        intAsc = Asc(e.KeyChar)

        ' In ASCII "/" is 47 and "0" to "9" are 48 to 57, so this single range admits the slash
        ' and the ten digits.
        If (intAsc >= Asc("/") And intAsc <= Asc("9")) Then
            e.Handled = False
        ElseIf (intAsc = 8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub tPart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tArea.TextChanged
    End Sub
    Private Sub tPart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tArea.KeyPress
        Dim intAsc As Integer

        intAsc = Asc(e.KeyChar)

        If (intAsc >= Asc("0") And intAsc <= Asc("9")) Then
            e.Handled = False

        ElseIf (intAsc = Asc(",") Or intAsc = Asc(".")) Then
            e.Handled = False

        ElseIf (intAsc = 8) Then
            e.Handled = False

        Else

            e.Handled = True
        End If
    End Sub

    Private Sub tEval_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tEval.TextChanged
    End Sub
    Private Sub tEval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tEval.KeyPress
        Dim intAsc As Integer

        intAsc = Asc(e.KeyChar)

        ' Same filter as the area box: digits, either decimal mark and backspace. Nothing limits
        ' how many marks are typed.
        If (intAsc = Asc(",") Or intAsc = Asc(".")) Then
            e.Handled = False

        ElseIf (intAsc >= Asc("0") And intAsc <= Asc("9")) Then
            e.Handled = False

        ElseIf (intAsc = 8) Then

            e.Handled = False
        Else

            e.Handled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cancel leaves sValue empty, which is how this outcome differs from OK.
        sValue = ""
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' ShowDialog blocks until frmKls closes, so tmpValue is read only after the lookup ends.
        ' An empty tmpValue keeps the current type text.
        Dim frmk = New frmKls

        frmk.oldKey = Me.tRisType.Text
        frmk.key = "le"
        frmk.ShowDialog(Me)
        frmk.Dispose()
        If (tmpValue.Length > 0) Then Me.tRisType.Text = tmpValue
    End Sub

 
End Class
