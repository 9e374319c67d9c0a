''' <summary>
''' Collects one or more postal addresses in a list, each stored as nine comma-separated fields with
''' "-" for an empty field, and returns them through sValue when the dialog closes. GetMyStr builds
''' one entry from the text boxes. bAdd appends that entry, or in edit mode writes it over the item
''' that bEdit loaded into the boxes. iOperand and iSel carry this add/edit state between handlers,
''' so an edit must end with bAdd before the list and its buttons work again. bOk joins the entries
''' into sValue, bNo leaves sValue empty, and the helper dialogs pass their choice back through
''' tmpValue.
''' </summary>
Public Class frmAU
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Mode flag: 1 means bAdd appends a new entry, 2 means bAdd overwrites the entry opened by
    ''' bEdit.
    ''' </summary>
    Private iOperand As Byte
    ''' <summary>
    ''' Index of the list item that bAdd overwrites in edit mode; it is only updated while iOperand
    ''' is 1, so it stays fixed during an edit.
    ''' </summary>
    Private iSel As Short
    Private kls As New in4lib.MyLib
    ''' <summary>
    ''' One shared tooltip, reused by the MouseEnter handlers.
    ''' </summary>
    Private ttInput As New ToolTip

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
        ' Clearing sValue tells the caller that the dialog was cancelled.
        sValue = ""
        Me.Close()
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        ' When every box is empty, GetMyStr returns nine dashes; that result is rejected, so no
        ' blank address is added or written over an entry.
        If GetMyStr <> "-,-,-,-,-,-,-,-,-" Then
            Select Case iOperand
                Case 1
                    Dim itNew As New ListViewItem
                    itNew.Text = GetMyStr
                    lstVal.Items.Add(itNew)
                    iOperand = 1
                Case 2
                    ' Writes back at iSel rather than at the current selection, then re-enables
                    ' the controls that bEdit disabled.
                    lstVal.Items.Item(iSel).Text = GetMyStr
                    lstVal.Enabled = True
                    bEdit.Enabled = True
                    bDel.Enabled = True
                    iOperand = 1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the nine fields in this order: country code, postal index, two region parts,
    ''' settlement, street, house, building and flat. Each empty box becomes "-". Example: only
    ''' country "380" and index "01001" filled gives "380,01001,-,-,-,-,-,-,-".
    ''' </summary>
    Private Function GetMyStr() As String
        Dim sTmp As String = ""
        'Код Країни
        If tCountryKode.Text.Length > 0 Then
            sTmp = tCountryKode.Text
        Else
            sTmp = "-"
        End If

        'Поштовий індекс
        If tPostIndex.Text.Length > 0 Then
            sTmp &= "," & tPostIndex.Text
        Else
            sTmp &= ",-"
        End If

        '«Область, район, сільрада»
        If tObl.Text.Length > 0 Then
            Dim TempArr As String() = tObl.Text.Split(","c)
            ' Pads the split result to three slots, so input without a comma still has a
            ' TempArr(1); the loop turns the missing slots into "".
            ReDim Preserve TempArr(2)
            Dim i As Byte
            For i = 0 To 1
                If TempArr(i) = Nothing Then TempArr(i) = ""
            Next
            ' Keeps only the first word of each comma part. For example, "Київська
            ' обл.,Броварський р-н" adds ",Київська,Броварський".
            Dim t() As String = TempArr(0).Split(" "c)
            sTmp &= "," & t(0)
            t = TempArr(1).Split(" "c)
            sTmp &= "," & t(0)
        Else
            sTmp &= ",-,-"
        End If

        '«Вид населеного пункту.Назва населеного пункту»
        If tMType.Text.Length > 0 And tNPName.Text.Length > 0 Then
            ' The abbreviation ends with a dot, so "м." and "Київ" give "м.Київ". bEdit splits at
            ' the first dot and leaves it on the abbreviation to get the parts back.
            sTmp &= "," & tMType.Text & tNPName.Text
        Else
            sTmp &= ",-"
        End If

        '«Вид установи проїзду .Назва установи проїзду »
        If tRType.Text.Length > 0 And tRName.Text.Length > 0 Then
            sTmp &= "," & tRType.Text & tRName.Text
        Else
            sTmp &= ",-"
        End If

        '«Номер будинку (вказується у відповідності з інвентаризацією або рішення відповідного органу)»
        If tHouse.Text.Length > 0 Then
            sTmp &= "," & tHouse.Text
        Else
            sTmp &= ",-"
        End If

        '«Номер корпусу або літери (вказується у відповідності з інвентаризацією або рішення відповідного органу)»
        If tKorp.Text.Length > 0 Then
            sTmp &= "," & tKorp.Text
        Else
            sTmp &= ",-"
        End If

        '«Номер квартири»
        If tRoom.Text.Length > 0 Then
            sTmp &= "," & tRoom.Text
        Else
            sTmp &= ",-"
        End If

        Return sTmp
    End Function


    Private Sub bDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDel.Click
        If lstVal.SelectedItems.Count > 0 Then
            If MsgBox("Видалити значення", MsgBoxStyle.YesNo, "Обмінний файл") = MsgBoxResult.Yes Then
                lstVal.SelectedItems.Item(0).Remove()
                ' After a delete, iSel is reset to the first item.
                iSel = 0
            End If
        End If
    End Sub

    Private Sub bEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.Click
        If lstVal.SelectedItems.Count > 0 Then
            Dim OrigStr As String = lstVal.SelectedItems.Item(0).Text
            ' The boxes are filled only for an entry with exactly nine fields; otherwise edit mode
            ' still starts, but with the boxes unchanged.
            Dim t() As String = OrigStr.Split(","c)
            iOperand = 2
            If t.Length = 9 Then
                tCountryKode.Text = t(0)
                tPostIndex.Text = t(1)
                tObl.Text = t(2) & "," & t(3)

                ' Splits at the first dot only and puts the dot back on the type, so "м.Київ"
                ' gives "м." and "Київ". Text without a dot, such as "-", is padded so d(1)
                ' exists; it goes whole into the type box and the name box is left empty.
                Dim d() As String = t(4).Split(New Char() {"."c}, 2)
                If d.Length <> 2 Then
                    ReDim Preserve d(2)
                End If
                tMType.Text = d(0) & If(d.Length = 2, ".", "")
                tNPName.Text = d(1)

                d = t(5).Split(New Char() {"."c}, 2)
                If d.Length <> 2 Then
                    ReDim Preserve d(2)
                End If
                tRType.Text = d(0) & If(d.Length = 2, ".", "")
                tRName.Text = d(1)

                tHouse.Text = t(6)
                tKorp.Text = t(7)
                tRoom.Text = t(8)
            End If

            ' Locks the list and the edit/delete buttons until bAdd stores the change, so iSel
            ' cannot move during the edit.
            lstVal.Enabled = False
            bEdit.Enabled = False
            bDel.Enabled = False
        End If
    End Sub

    Private Sub frmAU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sValue = ""
        iOperand = 1
    End Sub

    ''' <summary>
    ''' Maps a combo index to a settlement-type abbreviation ending in a dot. Any other index, such
    ''' as -1, leaves t unassigned, and Nothing is returned.
    ''' </summary>
    Private Function SetCharacterNP(ByVal Index As Short) As String
        Dim t As String
        Select Case Index
            Case 0
                t = "м."
            Case 1
                t = "смт."
            Case 2
                t = "с-ще."
            Case 3
                t = "с."
        End Select
        Return t
    End Function

    ''' <summary>
    ''' Same mapping for street types, indexes 0 to 7.
    ''' </summary>
    Private Function SetCharacterR(ByVal Index As Short) As String
        Dim t As String
        Select Case Index
            Case 0
                t = "вул."
            Case 1
                t = "пров."
            Case 2
                t = "пр."
            Case 3
                t = "пл."
            Case 4
                t = "б-р."
            Case 5
                t = "туп."
            Case 6
                t = "пр-д."
            Case 7
                t = "ш."
        End Select
        Return t
    End Function

    Private Sub lstVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVal.SelectedIndexChanged
        If lstVal.SelectedItems.Count > 0 Then
            If iOperand = 1 Then iSel = lstVal.SelectedItems.Item(0).Index
        End If
    End Sub

    Private Sub cmbN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbN.SelectedIndexChanged
        ' Mirrors the selection into cmbNPType, whose handler then fills tMType.
        cmbNPType.SelectedIndex = cmbN.SelectedIndex
    End Sub

    Private Sub cmbR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbR.SelectedIndexChanged
        cmbRType.SelectedIndex = cmbR.SelectedIndex
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        sValue = ""
        If lstVal.Items.Count > 0 Then
            If lstVal.Items.Count > 1 Then
                ' With several entries, the result is transposed into per-field groups. For the
                ' entries "380,01001,…" and "380,02000,…", sValue begins "380|380,01001|02000,"
                ' and holds nine comma-separated groups, each listing the values of all entries
                ' joined by "|".
                Dim s(lstVal.Items.Count - 1) As String
                Dim s2() As String
                Dim itNext As ListViewItem
                Dim i, ik As Short
                Dim j, jk As Short
                Dim k As Short
                i = 0
                For Each itNext In lstVal.Items
                    s2 = itNext.Text.Split(","c)
                    ' Padding to ten slots lets shorter entries, such as free text from bDov, get
                    ' "-" for the fields they lack. Only the first nine fields are used.
                    ReDim Preserve s2(9)
                    For k = 0 To 8
                        If s2(k) = vbNullString Then s2(k) = "-"
                        s(i) = s(i) & s2(k) & ","
                    Next
                    i += 1
                Next
                For j = 0 To s.Length - 1
                    ' Removes the trailing comma added after the ninth field.
                    s(j) = s(j).Substring(0, s(j).Length - 1)
                Next
                For ik = 0 To 8
                    For jk = 0 To s.Length - 1
                        s2 = s(jk).Split(","c)
                        sValue &= s2(ik) & "|"
                    Next
                    ' Replaces the trailing "|" of each group with a comma, and the last comma is
                    ' dropped after the loop.
                    sValue = sValue.Substring(0, sValue.Length - 1)
                    sValue &= ","
                Next
                sValue = sValue.Substring(0, sValue.Length - 1)
            Else
                ' A single entry is returned as its text, unchanged and without padding.
                Dim itNext As ListViewItem
                For Each itNext In lstVal.Items
                    sValue &= itNext.Text
                Next
            End If
            Me.Close()
        Else
            ' With an empty list, the dialog stays open and sValue stays empty.
            MsgBox("Відсутні значення !!!", MsgBoxStyle.Critical, "Обмінний файл")
        End If
    End Sub

    Private Sub cmbNPType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNPType.SelectedIndexChanged
        tMType.Text = SetCharacterNP(cmbNPType.SelectedIndex)
    End Sub

    Private Sub cmbRType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRType.SelectedIndexChanged
        tRType.Text = SetCharacterR(cmbRType.SelectedIndex)
    End Sub

    Private Sub bAdd_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.MouseEnter
        ttInput.SetToolTip(bAdd, "Додати адресу")
    End Sub

    Private Sub bEdit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.MouseEnter
        ' The tooltip wording depends on the mode: it offers to edit in add mode and to apply
        ' changes in edit mode.
        If iOperand = 1 Then
            ttInput.SetToolTip(bEdit, "Редагувати адресу")
        Else
            ttInput.SetToolTip(bEdit, "Внести зміни в адресу")
        End If
    End Sub

    Private Sub bDel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDel.MouseEnter
        ttInput.SetToolTip(bDel, "Видалити адресу")
    End Sub

    Private Sub bR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bR.Click
        Dim FS As New frmCmb
        ' Fills the picker list from kls, passing "gr" and the current country code. After the
        ' modal dialog, a non-empty tmpValue replaces the code.
        kls.FillCmbCls(FS.lstKls, "gr", tCountryKode.Text)
        FS.ShowDialog(Me)
        If tmpValue.Length > 0 Then tCountryKode.Text = tmpValue
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fT As New frmTerra
        fT.ShowDialog(Me)
        ' A non-empty tmpValue from the region dialog replaces the text of tObl, which GetMyStr
        ' later splits at the comma.
        If tmpValue.Length > 0 Then tObl.Text = tmpValue
    End Sub

    Private Sub tPostIndex_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tPostIndex.KeyPress
        Select Case Asc(e.KeyChar)
            ' Allows only the digits 0–9 and Backspace, and suppresses every other key.
            Case 48 To 57, 8
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub tCountryKode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tCountryKode.KeyPress
        Select Case Asc(e.KeyChar)
            ' Same digit-and-Backspace filter for the country code.
            Case 48 To 57, 8
                e.Handled = False
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub bDov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDov.Click
        Try
            ' Adds the text as it is typed, without building the nine fields, so such entries rely
            ' on bOk's padding and bEdit leaves the boxes unchanged for them.
            If tDov.Text.Trim.Length > 0 Then
                Dim itNew As New ListViewItem
                itNew.Text = tDov.Text
                lstVal.Items.Add(itNew)
            End If
        Catch
        End Try
    End Sub
End Class
