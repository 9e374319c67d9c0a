''' <summary>
''' Picker dialog: confirming a selected lstKls row, by button or double-click, stores its first two
''' columns as NewValue and mainVal, while cancelling clears NewValue.
''' </summary>
Public Class frmCmb
	Inherits System.Windows.Forms.Form

	Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
		NewValue = ""
		Me.Close()
	End Sub

	Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
		' With no selection the click is ignored and the form stays open.
		If lstKls.SelectedItems.Count > 0 Then
			NewValue = lstKls.SelectedItems(0).Text + "," + lstKls.SelectedItems(0).SubItems(1).Text
			mainVal = NewValue
			' Val takes the first column's leading number, so "44 x" gives 44 and non-numeric text
			' gives 0.
			iCountryCode = CInt(Val(lstKls.SelectedItems(0).Text))
			Me.Close()
		End If
	End Sub
	Private Sub lstKls_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstKls.DoubleClick
		Call bOk_Click(sender, e)
	End Sub

	Private Sub frmCmb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		lstKls.Focus()
		If lstKls.SelectedItems.Count > 0 Then
			lstKls.SelectedItems(0).EnsureVisible()
		End If
	End Sub

	Private Sub lstKls_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstKls.SelectedIndexChanged

	End Sub
End Class
