' Collects a number, a date and a name, and joins them into one comma-separated string. Confirming
' fills in blank fields, stores the result in NewValue and mainVal, then closes. Cancelling
' empties NewValue, leaves mainVal unchanged, and closes.
Option Strict Off
Option Explicit On 
Public Class frmSvid
	Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		
		'Add any initialization after the InitializeComponent() call
		
	End Sub

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        ' An empty NewValue is the only result of cancelling; mainVal keeps its previous value.
        NewValue = ""
        Me.Close()
    End Sub


    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDate.TextChanged

    End Sub

    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress
        ' Only digits, backspace (code 8) and slash get through; setting e.Handled to True drops
        ' the keystroke.
        Select Case Asc(e.KeyChar)
            Case Asc("0") To Asc("9") : e.Handled = False
            Case 8 : e.Handled = False
            Case Asc("/") : e.Handled = False

            Case Else : e.Handled = True
        End Select
    End Sub

    Private Sub tWho_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tWho.TextChanged

    End Sub

    Private Sub tWho_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tWho.KeyPress
        Select Case Asc(e.KeyChar)
            ' Commas are blocked so they cannot split a field once bOk_Click joins the fields with
            ' commas; periods are blocked as well.
            Case Asc(","), Asc(".") : e.Handled = True

            Case Else : e.Handled = False
        End Select

    End Sub

    Private Sub tNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tNum.KeyPress
        Select Case Asc(e.KeyChar)
            Case Asc(","), Asc(".") : e.Handled = True

            Case Else : e.Handled = False
        End Select
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        If Me.tNum.Text.Length = 0 Then Me.tNum.Text = "-"
        ' Any date under nine characters, even an eight-character d/m/yyyy, is replaced by today's
        ' date as dd/MM/yyyy.
        If Me.tDate.Text.Length < 9 Then
            Me.tDate.Text = Format(Now.Day, "00") & "/" & Format(Now.Month, "00") & "/" & Format(Now.Year, "0000")
        End If
        If Me.tWho.Text.Length = 0 Then Me.tWho.Text = "-"
        ' For example, number "12" with blank date and name gives "12,<today>,-".
        NewValue = tNum.Text & "," & tDate.Text & "," & tWho.Text
        mainVal = NewValue
        Me.Close()
    End Sub

    Private Sub frmSvid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
