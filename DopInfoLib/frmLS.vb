''' <summary>
''' Builds a single text result in sValue from this dialog. The user collects unique digit-only
''' codes in lstVal, typing them into tKode or choosing them through frmCmb, then fills the date,
''' term, number and ident fields. bOk joins the codes with "|" and strings them together with a
''' type character and the fields as one comma-separated record. sValue is cleared on Load and by
''' Button1, so it holds a record only after bOk has run.
''' </summary>
Public Class frmLS
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by bOk to one of two characters depending on the Zakon check box, and written into the
    ''' third field of the record.
    ''' </summary>
    Public chrTypeObm As Char

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Leaves sValue empty, so closing through Button1 produces no record.
        sValue = ""
        Me.Close()

    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        Dim sTmp() As String
        Dim itm As ListViewItem
        Dim strTmp As String
        strTmp = ""
        ' Codes "12" and "34" give "12|34|", and the trailing separator is then cut to "12|34".
        For Each itm In Me.lstVal.Items
            strTmp = strTmp + itm.Text + "|"
        Next
        If strTmp.Length > 0 Then
            strTmp = strTmp.Substring(0, strTmp.Length - 1)
        End If
        ' An empty list becomes "-", so every field of the record has content.
        If strTmp.Trim.Length = 0 Then
            strTmp = "-"
        End If
        If Me.tDate.Text.Trim.Length = 0 Then
            ' Defaults to today's date as two-digit day, two-digit month and four-digit year
            ' separated by "/"; day 5 of month 3 starts "05/03/".
            Me.tDate.Text = Format(Now().Day(), "00") + "/" + Format(Now.Month(), "00") + "/" + Format(Now.Year(), "0000")

        End If
        If Me.tTermin.Text.Trim.Length = 0 Then
            Me.tTermin.Text = "-"

        End If
        If Me.tNum.Text.Trim.Length = 0 Then
            Me.tNum.Text = "-"
        End If
        If Me.tIdent.Text.Trim.Length = 0 Then
            Me.tIdent.Text = "-"
        End If


        If Me.Zakon.Checked Then
            chrTypeObm = "З"
        Else
            chrTypeObm = "Д"
        End If
        ' ReDim sTmp(10) gives 11 slots, indices 0 to 10, with values at even indices and commas
        ' at odd ones.
        ReDim sTmp(10)
        sTmp(0) = strTmp
        sTmp(1) = ","
        sTmp(2) = chrTypeObm
        sTmp(3) = ","
        ' Commas inside the term would add an extra field to the record, so "1,5" is stored as
        ' "1.5".
        sTmp(4) = Me.tTermin.Text.Replace(",", ".")
        sTmp(5) = ","
        sTmp(6) = Me.tDate.Text
        sTmp(7) = ","
        sTmp(8) = Me.tNum.Text.Replace(",", " ")
        sTmp(9) = ","
        sTmp(10) = Me.tIdent.Text
        ' Codes "12|34", term "1.5" and empty number and ident give "12|34,<type>,1.5,<date>,-,-".
        sValue = String.Concat(sTmp)
        Me.Close()

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub frmLS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sValue = ""

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frmCmb1 As New frmCmb
        Dim Obj As New in4lib.MyLib
        ' Fills frmCmb's list using the "lm" argument and the current code; after the modal dialog
        ' closes, the choice is read back from tmpValue.
        Obj.FillCmbCls(frmCmb1.lstKls, "lm", Me.tKode.Text)
        frmCmb1.ShowDialog(Me)
        frmCmb1.Dispose()
        ' An empty tmpValue leaves the typed code unchanged.
        If tmpValue.Length > 0 Then
            Me.tKode.Text = tmpValue
        End If


    End Sub

    Private Sub tIdent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tIdent.TextChanged

    End Sub

    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDate.TextChanged

    End Sub

    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress

        ' Allows digits (48 to 57), Backspace (8) and "/" (47), the date separator; every other
        ' key is swallowed.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8, 47
                'цифры и клавиша BackSpace
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub tTermin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTermin.TextChanged

    End Sub

    Private Sub tTermin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tTermin.KeyPress

        Select Case Asc(e.KeyChar)
            ' Both comma (44) and period (46) are accepted as a decimal mark, because bOk turns
            ' commas into periods.
            Case 48 To 57, 8, 44, 46
                'цифры и клавиша BackSpace
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub tIdent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tIdent.KeyPress
        Select Case Asc(e.KeyChar)
            ' Digits and Backspace only.
            Case 48 To 57, 8
                'цифры и клавиша BackSpace
                e.Handled = False
            Case Else
                e.Handled = True
        End Select

    End Sub

    Private Sub tKode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tKode.TextChanged

    End Sub

    Private Sub tKode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tKode.KeyPress

        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
                'цифры и клавиша BackSpace
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        Dim itm As ListViewItem
        ' A blank or whitespace-only code is ignored; a duplicate is found by an exact text match,
        ' and a warning is shown before leaving.
        If Me.tKode.Text.Trim.Length > 0 Then
            For Each itm In Me.lstVal.Items
                If itm.Text = Me.tKode.Text Then
                    MsgBox("В списку обмежень вже є дане значення !!!", MsgBoxStyle.Exclamation, "Додаткова інформація")
                    Exit Sub
                End If

            Next
            itm = New ListViewItem
            itm.Text = Me.tKode.Text
            Me.lstVal.Items.Add(itm)
        End If
    End Sub

    Private Sub bDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDel.Click
        If Me.lstVal.SelectedItems.Count > 0 Then
            ' Only the first selected item is removed, even if more are selected.
            Me.lstVal.SelectedItems(0).Remove()
        End If

    End Sub
End Class
