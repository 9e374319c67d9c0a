Option Strict Off
Option Explicit On
Public Class frmServ
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		
		'Add any initialization after the InitializeComponent() call
		
	End Sub

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        servKey = ""
        Me.Close()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        servKey = cmbKey.Text
        Me.Close()
    End Sub

    Private Sub frmServ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Preselects the first item, "KF", so bOk returns a key even if the user picks nothing.
        cmbKey.SelectedIndex = 0
    End Sub
End Class
