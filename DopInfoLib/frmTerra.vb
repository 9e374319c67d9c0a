' A two-level picker fills lstObl on load and refills lstReg from the Tag of the selected lstObl
' item. It returns the chosen names through the shared variable tmpValue as the region-level name,
' a comma, then the district-level name.
Option Explicit On
Option Strict On

Public Class frmTerra

    Inherits System.Windows.Forms.Form

    Private kls As New in4lib.MyLib
    Private sObl As String
    Private sReg As String


    Public iOper As Byte

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Cancel returns an empty tmpValue, the same as OK with nothing selected.
    ''' </summary>
    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        tmpValue = ""
        Close()
    End Sub

    Private Sub frmTerra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        kls.FillTerra(lstObl, 1, 0)
        sObl = "" : sReg = ""
    End Sub

    Private Sub lstObl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstObl.SelectedIndexChanged
        If lstObl.SelectedItems.Count > 0 Then
            ' Val turns a missing or non-numeric Tag into parent 0. Choosing a new first-level
            ' item clears sReg, so an earlier second-level choice is not returned with it.
            kls.FillTerra(lstReg, 2, CInt(Val(lstObl.SelectedItems(0).Tag)))
            sObl = lstObl.SelectedItems(0).Text : sReg = ""
        End If
    End Sub

    Private Sub lstReg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReg.SelectedIndexChanged
        If lstReg.SelectedItems.Count > 0 Then sReg = lstReg.SelectedItems(0).Text
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        ' If only lstObl has a choice, the result ends with a bare comma, for example Name
        ' followed by a comma.
        If sObl.Length = 0 And sReg.Length = 0 Then tmpValue = "" Else tmpValue = sObl & "," & sReg
        Close()
    End Sub

#End Region
    End Class
