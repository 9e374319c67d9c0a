''' <summary>
''' Lets the user drill down through four linked lists, where picking an item in one list refills
''' the next list via kls.FillTerra using a level number (1 to 4) and the picked item's Tag. Each
''' pick clears the lower lists. CurrRadaId tracks the deepest upper-level pick and lSelo holds the
''' settlement suffix. On OK, iOper decides which global variable receives the looked-up code.
''' </summary>
Public Class frmTerra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two-digit settlement suffix, reset to "00" whenever a higher-level pick changes.
    ''' </summary>
    Dim lSelo As String
    ''' <summary>
    ''' Tag of the latest pick in any of the three upper lists, not only lstRada.
    ''' </summary>
    Dim CurrRadaId As Integer
    ''' <summary>
    ''' Read in bOk_Click: with 1 the code plus suffix goes to koatu, with 2 the bare code goes to
    ''' tmpValue, and any other value writes nothing.
    ''' </summary>
    Public iOper As Byte

    Private Sub bNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bNo.Click
        Me.Close()
    End Sub

    Private Sub frmTerra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        kls.FillTerra(lstObl, 1, 0)
        lSelo = "00"
    End Sub

    Private Sub lstObl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstObl.SelectedIndexChanged
        If lstObl.SelectedItems.Count > 0 Then
            kls.FillTerra(lstReg, 2, CInt(Val(lstObl.SelectedItems(0).Tag)))
            CurrRadaId = CInt(Val(lstObl.SelectedItems(0).Tag))
            lstRada.Items.Clear()
            lstSelo.Items.Clear()
            lSelo = "00"
        End If
    End Sub

    Private Sub lstReg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReg.SelectedIndexChanged
        If lstReg.SelectedItems.Count > 0 Then
            kls.FillTerra(lstRada, 3, CInt(Val(lstReg.SelectedItems(0).Tag)))

            lstSelo.Items.Clear()
            lSelo = "00"
            CurrRadaId = CInt(Val(lstReg.SelectedItems(0).Tag))
        End If
    End Sub

    Private Sub lstRada_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstRada.SelectedIndexChanged
        If lstRada.SelectedItems.Count > 0 Then
            kls.FillTerra(lstSelo, 4, CInt(Val(lstRada.SelectedItems(0).Tag)))
            lSelo = "00"
            CurrRadaId = CInt(Val(lstRada.SelectedItems(0).Tag))
        End If
    End Sub

    Private Sub lstSelo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelo.SelectedIndexChanged
        If lstSelo.SelectedItems.Count > 0 Then
            ' For example, Tag "7" becomes "07", and a non-numeric Tag becomes "00".
            lSelo = Format(Val(lstSelo.SelectedItems(0).Tag), "00")
        End If
    End Sub

    Private Sub bOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOk.Click

        Select Case iOper
            Case 1
                koatu = kls.GetKoatuByRadaId(CurrRadaId) & lSelo
            Case 2
                tmpValue = kls.GetKoatuByRadaId(CurrRadaId)
        End Select
        Me.Close()
    End Sub
End Class
