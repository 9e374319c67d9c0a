' Collects a list of entries, each a country code, a code and a number, in lstVal and joins them
' into the shared sValue when the user confirms. bAdd either appends a new entry or, after bEdit,
' rewrites the one at iSel; iOperand holds that mode. The picker buttons open frmCmb or frmKls and
' read the choice back from tmpValue. Cancel and Load both clear sValue, so an empty sValue means
' nothing was confirmed.
Option Strict Off
Option Explicit On

Partial Public Class frmPP
    ''' <summary>
    ''' 1 means bAdd appends and list clicks update iSel; 2 means bAdd overwrites the entry at iSel.
    ''' </summary>
    Dim iOperand As Byte
    Dim iSel As Short

    Dim kls As New in4lib.MyLib

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sValue = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists "gr" entries, passing the current country code, and keeps the old code if tmpValue
    ''' comes back empty.
    ''' </summary>
    Private Sub bR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bR.Click
        Dim frm As New frmCmb
        kls.FillCmbCls(frm.lstKls, "gr", Me.tCountryKode.Text)
        frm.ShowDialog(Me)
        frm.Dispose()
        If tmpValue.Length > 0 Then Me.tCountryKode.Text = tmpValue
    End Sub

    ''' <summary>
    ''' Several entries are joined field by field: each field's values are joined with "|", and the
    ''' fields are joined with ",". Entries "804,12,5" and "643,-,7" give "804|643,12|-,5|7". A
    ''' single entry is copied as is. An empty list shows an error and leaves the form open.
    ''' </summary>
    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click

        sValue = ""

        If lstVal.Items.Count > 0 Then

            If lstVal.Items.Count > 1 Then

                Dim MyStr(lstVal.Items.Count - 1) As String
                Dim i, j, ind As Short

                j = 0
                For Each lsh As ListViewItem In lstVal.Items
                    Dim ss() As String = lsh.Text.Split(",")
                    ' Pads short entries so indexes 0-2 exist; missing or empty fields become "-",
                    ' keeping every row at three fields.
                    ReDim Preserve ss(3)
                    For ind = 0 To 2
                        If ss(ind) = Nothing Then ss(ind) = "-"
                        MyStr(j) = MyStr(j) & ss(ind) & ","
                    Next
                    j += 1
                Next

                For i = 0 To MyStr.Length - 1
                    MyStr(i) = MyStr(i).Substring(0, MyStr(i).Length - 1)
                Next

                ' Transposes the rows: for field j, takes it from every row.
                For j = 0 To 2
                    For i = 0 To MyStr.Length - 1
                        Dim ms() As String = MyStr(i).Split(",")
                        sValue = sValue & ms(j) & "|"
                    Next
                    sValue = sValue.Substring(0, sValue.Length - 1)
                    sValue = sValue & ","
                Next

                sValue = sValue.Substring(0, sValue.Length - 1)

            Else

                For Each lsh As ListViewItem In lstVal.Items
                    sValue = sValue & lsh.Text
                Next

            End If

            Me.Close()

        Else
            MsgBox("Відсутні значення !!!", MsgBoxStyle.Critical, "Обмінний файл")
        End If

    End Sub

    Private Sub frmPP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sValue = ""
        iOperand = 1
    End Sub

    Private Sub lstVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVal.SelectedIndexChanged
        If lstVal.SelectedItems.Count > 0 Then
            ' Ignored during an edit, so the target row cannot change before bAdd commits it.
            If iOperand = 1 Then iSel = lstVal.SelectedItems(0).Index
        End If
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        Dim ls As New ListViewItem

        ' Empty fields get placeholders; the country code defaults to "804".
        If tNum.Text.Length = 0 Then tNum.Text = "-"
        If tCountryKode.Text.Length = 0 Then tCountryKode.Text = "804"
        If tKode.Text.Length = 0 Then tKode.Text = "-"

        Select Case iOperand
            Case 1
                ls = New ListViewItem
                ls.Text = tCountryKode.Text & "," & tKode.Text & "," & tNum.Text
                lstVal.Items.Add(ls)
                iOperand = 1
            Case 2
                ' Re-enables the controls that bEdit locked, then returns to append mode.
                lstVal.Items(iSel).Text = tCountryKode.Text & "," & tKode.Text & "," & tNum.Text
                lstVal.Enabled = True
                bEdit.Enabled = True
                bDel.Enabled = True
                iOperand = 1
        End Select

    End Sub

    Private Sub bEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.Click
        If lstVal.SelectedItems.Count > 0 Then

            ' Fields are loaded only if the entry splits into exactly three parts; otherwise the
            ' text boxes keep their contents.
            Dim ss() As String = lstVal.SelectedItems(0).Text.Split(",")

            iOperand = 2

            If ss.Length = 3 Then
                tKode.Text = ss(1)
                tCountryKode.Text = ss(0)
                tNum.Text = ss(2)
            End If

            lstVal.Enabled = False
            bEdit.Enabled = False
            bDel.Enabled = False
        End If
    End Sub

    Private Sub bDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDel.Click
        If lstVal.SelectedItems.Count > 0 Then
            If MsgBox("Видалити значення", MsgBoxStyle.YesNo, "Обмінний файл") = MsgBoxResult.Yes Then
                lstVal.SelectedItems(0).Remove()
                ' Resets iSel so it does not point past the shortened list.
                iSel = 0
            End If
        End If
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frm As New frmKls
        frm.oldKey = Me.tKode.Text
        frm.key = "pp"
        frm.ShowDialog(Me)
        frm.Dispose()
        ' Keeps the current code if the picker returns an empty tmpValue.
        If tmpValue.Length > 0 Then Me.tKode.Text = tmpValue
    End Sub
End Class
