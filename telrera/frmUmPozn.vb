Option Strict Off
Option Explicit On
Public Class frmUmPozn
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region
	
    ''' <summary>
    ''' The borderless form has no title bar, so this button closes it.
    ''' </summary>
    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
		Me.Close()
	End Sub
End Class
