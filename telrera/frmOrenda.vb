Public Class frmOrenda
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        CurrOrenda = False : Me.Close()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Only this path sets CurrOrenda True and copies the four fields; cancelling leaves oNM,
        ' oAU, oPP and oKF unchanged.
        CurrOrenda = True : oNM = tNm.Text : oAU = tAU.Text : oPP = tPP.Text : oKF = tKF.Text : Me.Close()
    End Sub

    Private Sub frmOrenda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset on every load so an earlier acceptance does not carry over.
        CurrOrenda = False
    End Sub
End Class
