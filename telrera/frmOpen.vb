''' <summary>
''' Dialog that stores the user's choice in the shared fOpenBool and closes: 1 for OK with rbAdd
''' checked, 2 for OK otherwise, 0 for Button1.
''' </summary>
Public Class frmOpen
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' Any other state, even with no radio button checked, yields 2.
        If rbAdd.Checked Then fOpenBool = 1 Else fOpenBool = 2
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fOpenBool = 0 : Me.Close()
    End Sub
End Class
