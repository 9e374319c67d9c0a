''' <summary>
''' Collects four values from the user (a one-letter type, a date, tOrgan and tVuk) and joins them
''' into one comma-separated string. Load prefills tOrgan from sOrgan, and choosing a cmbTypeD entry
''' writes the matching letter into tDType. bOk fills empty fields with defaults, stores the result
''' in NewValue and mainVal, records sLastOrgan and sLastWorker, tries to save them through
''' SetNewParameter, and then closes. bNo closes without touching any of these values.
''' </summary>
Public Class frmTD

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        Me.Close()
    End Sub

    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDate.TextChanged

    End Sub

    ''' <summary>
    ''' Lets through digits (48 to 57), backspace (8), '/' (47), ',' (44) and '.' (46); any other
    ''' key is marked handled, so it never reaches the box.
    ''' </summary>
    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
            Case 47
            Case 44
            Case 46
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub tVuk_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tVuk.TextChanged

    End Sub

    Private Sub tOrgan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tOrgan.TextChanged

    End Sub
    ''' <summary>
    ''' Maps cmbTypeD indexes 0, 1 and 2 to a letter; any other index, such as -1 with no selection,
    ''' returns the default Char.
    ''' </summary>
    Private Function SetCharacter(ByVal Index As Short) As Char

        Select Case Index
            Case 0
                SetCharacter = "І"
            Case 1
                SetCharacter = "П"
            Case 2
                SetCharacter = "В"
        End Select

    End Function

    Private Sub frmTD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If sOrgan.Trim.Length > 0 Then
            tOrgan.Text = sOrgan
        End If
    End Sub

    Private Sub cmbTypeD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeD.SelectedIndexChanged
        tDType.Text = SetCharacter(cmbTypeD.SelectedIndex)
    End Sub
    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        If tOrgan.Text.Length = 0 Then
            tOrgan.Text = "-"
        End If
        If tDType.Text.Length = 0 Then
            tDType.Text = "В"
        End If
        If tVuk.Text.Length = 0 Then
            tVuk.Text = "-"
        End If
        ' A date shorter than 9 characters is replaced with today as day/month/year, so day 5 of
        ' month 3 gives "05/03/" followed by the four-digit year.
        If tDate.Text.Length < 9 Then
            tDate.Text = Format(Now.Day, "00") & "/" & Format(Now.Month, "00") & "/" & Format(Now.Year, "0000")
        End If

        ' The fields are joined in a fixed order, so a comma typed into tDate, tOrgan or tVuk adds
        ' an extra separator.
        NewValue = tDType.Text & "," & tDate.Text & "," & tOrgan.Text & "," & tVuk.Text
        mainVal = NewValue
        sLastOrgan = tOrgan.Text
        sLastWorker = tVuk.Text
        ' Save errors are swallowed, so the form still closes with the in-memory values already
        ' set.
        Try
            SetNewParameter("LastOrg", sLastOrgan)
            SetNewParameter("LastWork", sLastWorker)
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub

    Private Sub tVuk_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tVuk.KeyPress
    End Sub
End Class
