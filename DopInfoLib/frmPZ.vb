''' <summary>
''' Collects a code, a date and two text fields, and on OK writes them to the shared sValue as four
''' comma-separated parts. Cancel, or closing the window without OK, leaves sValue empty. The code
''' can be chosen in frmKls, opened with key "pz", which hands its choice back through tmpValue.
''' </summary>
Public Class frmPZ

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Any date text shorter than 9 characters is replaced by today's date in dd/MM/yyyy form,
        ' 10 characters with zero-padded day and month, so a short entry such as 8 typed
        ' characters is discarded.
        If tDate.Text.Length < 9 Then tDate.Text = Format(Now.Day, "00") & "/" & Format(Now.Month, "00") & "/" & Format(Now.Year, "0000")
        If tSes.Text.Trim.Length = 0 Then tSes.Text = "-"
        If tNumBl.Text.Trim.Length = 0 Then tNumBl.Text = "-"
        ' A comma in tSes or tNumBl becomes a space, so the fields stay four.
        sValue = tKode.Text & "," & tDate.Text & "," & tSes.Text.Replace(",", " ") & "," & tNumBl.Text.Replace(",", " ")
        Me.Close()

    End Sub

    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress
        Select Case Asc(e.KeyChar)
            ' Digits, Backspace (8) and the slash (47) are accepted, which is enough to type a
            ' dd/MM/yyyy date.
            Case 48 To 57, 8, 47
                e.Handled = False
            Case Else
                e.Handled = True
        End Select

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sValue = ""
        Me.Close()
    End Sub

    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDate.TextChanged

    End Sub

    Private Sub frmPZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing sValue on load makes any close other than OK return an empty result.
        sValue = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fKls As New frmKls
        fKls.oldKey = tKode.Text
        fKls.key = "pz"
        fKls.ShowDialog(Me)
        ' The code changes only when frmKls leaves a non-empty tmpValue.
        If Not tmpValue.Length = 0 Then tKode.Text = tmpValue
    End Sub
End Class
