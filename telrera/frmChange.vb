''' <summary>
''' Dialog that writes the user's accept or cancel choice into Changes and mChange, then closes.
''' </summary>
Public Class frmChange
	Inherits System.Windows.Forms.Form

	Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
		Changes.go = False
		mChange = False
		Me.Close()
	End Sub

	Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
		mChange = True
		Changes.go = True
		' Key is trimmed; t1 and t2 keep any surrounding spaces as typed.
		Changes.Key = Me.tKey.Text.Trim
		Changes.t1 = Me.t1.Text
		Changes.t2 = Me.t2.Text
		Changes.oType = Me.RadioButton1.Checked
		Me.Close()
	End Sub
End Class
