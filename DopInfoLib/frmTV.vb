''' <summary>
''' Dialog for editing a list of one-letter values, each "Ф" or "Ю" chosen by radio buttons t1/t2.
''' The iOperand mode decides whether bAdd appends a new item or overwrites the one picked through
''' bEdit. OK joins all items with "|" into the shared sValue and closes, refusing an empty list.
''' </summary>
Public Class frmTV

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set to 2 only by bEdit, and bAdd resets it to 1.
    ''' </summary>
    Dim iOperand As Byte 'признак обробки 1-нового, 2-редагування
    ''' <summary>
    ''' Index of the row to overwrite in edit mode.
    ''' </summary>
    Dim iSel As Int16

    Private Sub frmTV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sValue = ""
        iOperand = 1
    End Sub

    Private Sub lstVal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVal.SelectedIndexChanged
        If lstVal.SelectedItems.Count > 0 Then
            ' The index is captured only in add mode, so iSel stays fixed on the row chosen for
            ' editing.
            If iOperand = 1 Then iSel = lstVal.SelectedItems.Item(0).Index
        End If
    End Sub

    Private Sub bEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit.Click
        If lstVal.SelectedItems.Count > 0 Then
            iOperand = 2
            ' Radio buttons are preset from the selected item: "Ю" selects t2, any other text
            ' selects t1.
            If lstVal.SelectedItems.Item(0).Text = "Ю" Then
                t2.Checked = True : t1.checked = False
            Else
                t1.Checked = True : t2.checked = False
            End If
            ' Locking the list, Edit and Delete keeps the user on the row at iSel until bAdd
            ' completes the edit.
            lstVal.Enabled = False : bEdit.Enabled = False : bDel.Enabled = False
        End If
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        Dim Item As ListViewItem
        With Me
            Select Case iOperand
                Case 1  'нове значення
                    Item = New ListViewItem
                    ' Checked t1 gives "Ф", otherwise "Ю"; the same rule applies in the edit
                    ' branch.
                    If t1.Checked = True Then
                        Item.Text = "Ф"
                    Else
                        Item.Text = "Ю"
                    End If

                    lstVal.Items.Add(Item)
                    iOperand = 1
                Case 2  'редагування
                    If t1.Checked = True Then
                        lstVal.Items.Item(iSel).Text = "Ф"
                    Else
                        lstVal.Items.Item(iSel).Text = "Ю"
                    End If
                    ' The locked controls are released and the form returns to add mode.
                    lstVal.Enabled = True : bEdit.Enabled = True : bDel.Enabled = True
                    iOperand = 1
            End Select
        End With
    End Sub

    Private Sub bDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDel.Click
        If lstVal.SelectedItems.Count > 0 Then
            If MsgBox("Видалити значення", MsgBoxStyle.YesNo, "Обмінний файл") _
                = MsgBoxResult.Yes Then
                lstVal.SelectedItems.Item(0).Remove()
                ' After removal iSel points back to the first row.
                iSel = 0
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sValue = "" : Me.Close()
    End Sub

    Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
        Dim Item As ListViewItem
        sValue = ""
        ' With no items an error box is shown and the form stays open, leaving sValue empty.
        If lstVal.Items.Count > 0 Then
            For Each Item In lstVal.Items
                sValue = sValue & Item.Text & "|"
            Next
            ' The trailing separator is removed, e.g. items Ф, Ю give "Ф|Ю|" and then "Ф|Ю".
            sValue = sValue.Substring(0, sValue.Length - 1)
            Me.Close()
        Else
            MsgBox("Відсутні значення !!!", MsgBoxStyle.Critical, "Обмінний файл")
        End If
    End Sub

End Class
