' Dialog for editing the text in tVal: OK, after a Yes/No confirmation, copies it into NewValue
' and mainVal and closes, while No clears NewValue and closes.
Option Strict Off
Option Explicit On
Public Class frmTxtChange
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

	Private Sub frmTxtChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

	End Sub

	Private Sub bNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bNo.Click
		' A cancel leaves NewValue empty.
		NewValue = ""
		Me.Close()
	End Sub

	Private Sub bOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOk.Click
		If MsgBox("Внести зміни ?", MsgBoxStyle.YesNo, "Файли району") = MsgBoxResult.Yes Then
			NewValue = tVal.Text
			mainVal = NewValue
			Me.Close()
		End If
	End Sub

	Private Sub bLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bLine.Click
		Dim sTxt As String
		If Len(tVal.Text) > 0 Then
			sTxt = tVal.Text.TrimEnd
			' Appends "|" unless the text, ignoring trailing whitespace, already ends with one;
			' "a" becomes "a|", and "a| " stays unchanged.
			If sTxt.Length = 0 OrElse sTxt.Substring(sTxt.Length - 1, 1) <> "|" Then
				tVal.Text = tVal.Text + "|"
			End If
		End If
	End Sub

	Private Sub tVal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tVal.TextChanged
		
	End Sub
End Class
