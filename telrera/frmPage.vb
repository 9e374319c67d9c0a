''' <summary>
''' Dialog that loads chAdr from bGetAdr, then on OK saves the checkbox back to bGetAdr and sets
''' iCodePage to 1 or 2 by radio choice, or on cancel sets iCodePage to 3.
''' </summary>
Public Class frmPage

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        bGetAdr = chAdr.Checked
        ' Any state other than rbAdd checked yields 2, even with no radio checked.
        If rbAdd.Checked = True Then
            iCodePage = 1
        Else : iCodePage = 2
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chAdr.Checked = bGetAdr
    End Sub

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        ' 3 marks cancel apart from both OK choices; bGetAdr keeps its prior value.
        iCodePage = 3
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub rbAdd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAdd.CheckedChanged

    End Sub
End Class
