''' <summary>
''' Dialog for building a list of document records: the five text boxes are joined with commas into
''' one list item, and on OK all item texts are joined with "|" into NewValue and mainVal. iOperand
''' switches bAdd between appending a new item (1) and overwriting the item at iSel (2). bEdit sets
''' mode 2 and locks the list, so iSel stays fixed until bAdd writes the change back and restores
''' add mode.
''' </summary>
Public Class frmPasp

    Private iOperand As Byte
    Private iSel As Int16

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        ' Cancelling leaves NewValue empty and does not touch mainVal.
        NewValue = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps combo index 0–5 to a single letter. Any other index, such as -1 when nothing is
    ''' selected, returns the default Char because no case assigns a result.
    ''' </summary>
    Private Function SetCharacter(ByVal Index As Int16) As Char

        Select Case Index
            Case 0
                SetCharacter = "У"
            Case 1
                SetCharacter = "Р"
            Case 2
                SetCharacter = "З"
            Case 3
                SetCharacter = "С"
            Case 4
                SetCharacter = "В"
            Case 5
                SetCharacter = "О"
        End Select
    End Function

    Private Sub tNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tNum.TextChanged

    End Sub

    ''' <summary>
    ''' Only digits (codes 48–57) and backspace (8) reach the box; every other typed key is
    ''' suppressed.
    ''' </summary>
    Private Sub tNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tNum.KeyPress
        Select Case Asc(e.KeyChar)

            Case 48 To 57, 8
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub cmbTypeP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTypeP.SelectedIndexChanged
        tPType.Text = SetCharacter(cmbTypeP.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Each item text gets a trailing "|" and the final one is cut off. For example, items A and B
    ''' give "A|B|", which becomes "A|B". An empty list shows an error and keeps the form open.
    ''' </summary>
    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        Dim str As ListViewItem
        NewValue = ""
        If lstVal.Items.Count > 0 Then
            For Each str In lstVal.Items
                NewValue = NewValue & str.Text & "|"
            Next
            NewValue = NewValue.Substring(0, NewValue.Length - 1)
            mainVal = NewValue
            Me.Close()
        Else
            MsgBox("Відсутні значення !!!", MsgBoxStyle.Critical, "Обмінний файл")
        End If
    End Sub

    ''' <summary>
    ''' The form starts in add mode.
    ''' </summary>
    Private Sub frmPasp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        iOperand = 1
    End Sub

    Private Sub lstVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVal.SelectedIndexChanged
        If lstVal.SelectedItems.Count > 0 Then
            ' iSel is recorded only in add mode, so it keeps the index chosen before editing
            ' began.
            If iOperand = 1 Then iSel = lstVal.SelectedItems(0).Index
        End If
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        Dim it As ListViewItem

        ' Any date shorter than 9 characters is replaced by today's date in dd/MM/yyyy form, which
        ' is 10 characters long.
        If tDate.Text.Length < 9 Then
            tDate.Text = Format(Now.Day, "00") + "/" + Format(Now.Month, "00") + "/" + Format(Now.Year, "0000")
        End If

        If tPType.Text.Length = 0 Then
            tPType.Text = "В"
        End If

        If tSer.Text.Length = 0 Then
            tSer.Text = "00"
        End If

        If tNum.Text.Length = 0 Then
            tNum.Text = "000000"
        End If

        If tWho.Text.Length = 0 Then
            tWho.Text = "-"
        End If

        Select Case iOperand
            Case 1
                it = New ListViewItem
                it.Text = tPType.Text + "," + tSer.Text + "," + tNum.Text + "," + tWho.Text + "," + tDate.Text
                lstVal.Items.Add(it)
                iOperand = 1

            ' Overwrites the item whose index iSel held when bEdit was pressed, then unlocks the
            ' controls that bEdit disabled.
            Case 2
                lstVal.Items(iSel).Text = tPType.Text + "," + tSer.Text + "," + tNum.Text + "," + tWho.Text + "," + tDate.Text
                lstVal.Enabled = True
                bEdit.Enabled = True
                bDel.Enabled = True
                iOperand = 1
        End Select
    End Sub

    Private Sub bEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.Click
        Dim s() As String
        If lstVal.SelectedItems.Count > 0 Then
            ' Splitting on commas reverses the join done in bAdd.
            s = lstVal.SelectedItems(0).Text.Split(",")
            iOperand = 2
            ' Growing the array to six slots lets items with fewer than five fields load without
            ' an index error; the missing fields become Nothing.
            ReDim Preserve s(5)
            tPType.Text = s(0)
            tSer.Text = s(1)
            tNum.Text = s(2)
            tWho.Text = s(3)
            tDate.Text = s(4)
            ' Locking the list keeps the selection, and therefore iSel, unchanged until bAdd saves
            ' the edit.
            lstVal.Enabled = False
            bEdit.Enabled = False
            bDel.Enabled = False
        End If
    End Sub


    Private Sub bDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDel.Click
        If lstVal.SelectedItems.Count > 0 Then
            If (MsgBox("Видалити значення", MsgBoxStyle.YesNo, "Обмінний файл") = MsgBoxResult.Yes) Then
                lstVal.SelectedItems(0).Remove()
                iSel = 0
            End If
        End If
    End Sub

    Private Sub tDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDate.TextChanged

    End Sub

    ''' <summary>
    ''' Accepts digits, backspace (8) and "/" (47), enough to type a dd/MM/yyyy date.
    ''' </summary>
    Private Sub tDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDate.KeyPress
        Select Case Asc(e.KeyChar)

            Case 48 To 57, 8, 47
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub
End Class
