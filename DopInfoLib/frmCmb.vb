''' <summary>
''' Lets the user pick one entry from lstKls and hands its text back through the shared tmpValue.
''' Load clears tmpValue, so bNo or closing the window returns an empty string. OK and double-click
''' take the first selected item and close the form. With nothing selected, OK does nothing and the
''' form stays open.
''' </summary>
Public Class frmCmb

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        tmpValue = ""
        Me.Close()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        If Me.lstKls.SelectedItems.Count > 0 Then
            tmpValue = lstKls.SelectedItems(0).Text
            Me.Close()
        End If
    End Sub

    Private Sub lstKls_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstKls.DoubleClick
        bOk_Click(sender, e)
    End Sub

    Private Sub frmCmb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmpValue = ""
        lstKls.Focus()
        If lstKls.SelectedItems.Count > 0 Then lstKls.SelectedItems(0).EnsureVisible()
    End Sub
End Class
