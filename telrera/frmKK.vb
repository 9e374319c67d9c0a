' Lets the user pick one row from lst: its fourth column's text goes to NewValue, the row is
' removed and the form closes. If chAuto is set before the form loads, the first row is taken at
' once without user action. Header clicks flip the sort order, and resizing stores the form's size
' in Size_H and Size_W.
Option Strict Off
Option Explicit On
Public Class frmKK

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private bSort As Boolean
    Public chAuto As Boolean = False
    Private Sub frmKK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lst.SelectedItems.Count > 0 Then
            lst.SelectedItems(0).EnsureVisible()
        End If
        If chAuto Then
            For Each itm As ListViewItem In lst.Items
                itm.Selected = True
                ' SubItems(3) is the fourth column, so every row needs at least four columns.
                NewValue = itm.SubItems(3).Text
                itm.Remove()
                Me.Close()
                Exit For
            Next
        End If
    End Sub

    Private Sub lst_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst.SelectedIndexChanged

    End Sub

    Private Sub lst_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst.DoubleClick
        If lst.SelectedItems.Count > 0 Then
            NewValue = lst.SelectedItems(0).SubItems(3).Text
            For Each itm As ListViewItem In lst.Items
                ' Tags are compared late-bound, so the first row with an equal Tag is removed,
                ' which may be an earlier row rather than the selected one.
                If itm.Tag = lst.SelectedItems(0).Tag Then
                    itm.Remove()
                    Exit For
                End If
            Next
            Me.Close()
        End If
    End Sub

    Private Sub lst_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lst.ColumnClick
        ' The first click sorts ascending and the next descending; e.Column is not read, so every
        ' header toggles the same order.
        bSort = Not bSort
        If bSort Then
            lst.Sorting = SortOrder.Ascending
        Else
            lst.Sorting = SortOrder.Descending
        End If
        lst.Sort()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            For Each itm As ListViewItem In lst.SelectedItems
                itm.Remove()
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmKK_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            Size_H = Me.Height
            Size_W = Me.Width
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAuto.CheckedChanged
        ' This flips chAuto instead of reading Checked, so it matches the box only if both start
        ' in the same state.
        chAuto = Not chAuto
    End Sub

    Private Sub Panel3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub
End Class
