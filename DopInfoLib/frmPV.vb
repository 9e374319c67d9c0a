''' <summary>
''' Collects a code and a number from the user and writes them to the shared sValue as "code,number"
''' when OK is pressed. Cancel, or closing the window without OK, leaves sValue empty. The code can
''' instead be picked in frmKls, which is opened with key "pv" and returns its choice through
''' tmpValue.
''' </summary>
Public Class frmPV

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Blank fields become "-" so neither part of sValue is empty; for example, a blank number
        ' turns "A1" into "A1,-".
        If tKode.Text.Trim.Length = 0 Then tKode.Text = "-"
        If tStrok.Text.Trim.Length = 0 Then tStrok.Text = "-"
        sValue = tKode.Text & "," & tStrok.Text
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sValue = ""
        Me.Close()
    End Sub

    Private Sub tStrok_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tStrok.TextChanged

    End Sub

    Private Sub tStrok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tStrok.KeyPress
        Select Case Asc(e.KeyChar)
            ' Only digits (48 to 57) and Backspace (8) are let through, so tStrok is built from
            ' typed digits.
            Case 48 To 57, 8
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub


    Private Sub frmPV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' sValue is cleared when the form opens, so closing it by any route other than OK returns
        ' empty.
        sValue = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fKls As New frmKls
        fKls.oldKey = tKode.Text
        fKls.key = "pv"
        fKls.ShowDialog(Me)
        ' An empty tmpValue, meaning nothing was picked, keeps the current code.
        If Not tmpValue.Length = 0 Then tKode.Text = tmpValue
    End Sub
End Class
