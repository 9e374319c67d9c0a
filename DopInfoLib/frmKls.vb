''' <summary>
''' Passes lstKls, key and oldKey to kls.FillCmbClsNew on Load, so key and oldKey must be set before
''' the form is shown. It then focuses the list and scrolls any selected item into view. OK and
''' double-click return the first selected item's text in tmpValue and close; with no selection the
''' form stays open. Load does not clear tmpValue, so closing the window keeps its previous value.
''' </summary>
Public Class frmKls

    Public oldKey As String
    Public key As String

    Dim kls As New in4lib.MyLib

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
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

    Private Sub frmKls_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        kls.FillCmbClsNew(Me.lstKls, key, oldKey)
        Me.lstKls.Focus()
        If lstKls.SelectedItems.Count > 0 Then lstKls.SelectedItems(0).EnsureVisible()
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
