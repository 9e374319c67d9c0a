' Lets the user pick one or more IN4 files, asks whether parcels already in the shared mData
' dataset are kept or replaced, asks for a code page, then loads each file through GetFileAttr.
' After loading it refreshes the parcel list and the status bar totals. The checks after the
' frmOpen and frmPage dialogs rely on the values left in fOpenBool and iCodePage once those
' dialogs close. The tbServ toolbar is enabled only while the parcel table has rows.
Option Strict Off
Option Explicit On 
Imports System.IO

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' End stops the whole application at once, so the form's closing events are not raised.
	''' </summary>
	Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
		End
	End Sub

	Private Sub mnuFOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFOpen.Click
		Dim nFormOpen As New frmOpen
		Dim nFormPage As New frmPage

		OpenFileDialog1.Filter = "Файли IN4 |*.in4|Файли IN4 (ДЗК) |*.in4"
		' sSavePath must not be empty here, because Substring at Length - 1 throws on an empty
		' string.
		If sSavePath.Substring(sSavePath.Length - 1, 1) <> "\" Then
			sSavePath = sSavePath & "\"
		End If
		If IO.Directory.Exists(sSavePath) Then
			OpenFileDialog1.InitialDirectory = sSavePath
		End If

		Dim fi As System.IO.FileInfo
		Dim s As String
		If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			' Only the first selected file's folder is stored as LastPath, because the loop always
			' exits after one pass.
			For Each s In OpenFileDialog1.FileNames
                fi = New FileInfo(s)
                sSavePath = fi.DirectoryName
                If sSavePath.Substring(sSavePath.Length - 1, 1) <> "\" Then
                    sSavePath = sSavePath & "\"
                End If
                SetNewParameter("LastPath", sSavePath)
                Exit For
			Next

			' With parcels already loaded, fOpenBool 0 cancels the open and 2 empties all six
			' tables so the new files replace the old data. Any other value keeps the existing
			' rows, and the files are added to them.
			If mData.Tables("parcel").Rows.Count > 0 Then
				nFormOpen.ShowDialog(Me)
				If fOpenBool = 0 Then
					Exit Sub
				ElseIf fOpenBool = 2 Then
					mData.Tables("parcel").Clear()
					mData.Tables("pkt").Clear()
					mData.Tables("point").Clear()
					mData.Tables("ownship").Clear()
					mData.Tables("part").Clear()
					mData.Tables("orenda").Clear()
				End If
			End If

			nFormPage.ShowDialog(Me)
			' A code page value of 3 stops here, before the cursor changes or any file is read;
			' parcels cleared above are first taken off the list, the counts and the toolbar.
			If iCodePage = 3 Then
				If fOpenBool = 2 Then FillLstDil() : ReCount() : tbServ.Enabled = False
				Exit Sub
			End If
			Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
			lstInfo.Items.Clear()
			lstKoord.Items.Clear()

			' FilterIndex is 1 or 2, matching the two IN4 entries of the filter, and every file
			' gets the same value.
			For Each s In OpenFileDialog1.FileNames
                GetFileAttr(mData, s, Me, OpenFileDialog1.FilterIndex)
			Next

            tZone.Text = sZone
            FillLstDil()
            lKoatu.Text = "КОАТУ: " & koatu
            ReCount()
            Me.Cursor = System.Windows.Forms.Cursors.Default
		End If

		' This also runs when the file dialog is cancelled, so the toolbar always matches the
		' parcel count.
		If mData.Tables("parcel").Rows.Count > 0 Then
			tbServ.Enabled = True
		Else
			tbServ.Enabled = False
		End If
	End Sub

	''' <summary>
	''' Writes the totals of parcels, parts and pkt rows to the first status bar panel. It also adds
	''' the parcels with actual True and the currently selected list items.
	''' </summary>
	Private Sub ReCount()
		Dim i1, iPl, iUgd As Integer

		i1 = mData.Tables("parcel").Rows.Count
		iUgd = mData.Tables("part").Rows.Count
		iPl = mData.Tables("pkt").Rows.Count
		Dim rows() As System.Data.DataRow = mData.Tables("parcel").Select("actual=True")
		Dim iAct As Integer = rows.Length
		Dim iSelected As Integer = Me.lstDil.SelectedItems.Count

		stBar.Panels(0).Text = "Ділянок: " & i1.ToString & "; Угідь: " & iUgd.ToString & "; Пікетів: " & iPl.ToString & " (Ділянок для роботи - " & iAct.ToString & ", Виділено - " & iSelected.ToString & ")"
	End Sub

	''' <summary>
	''' When iView is true, each parcel gets one item. Otherwise each ownship row gets one item,
	''' titled by nm and tagged with its parcel_id. Yellow marks parcels with actual True and steel
	''' blue marks the rest. Any exception stops the filling and leaves the list partly built.
	''' </summary>
	Private Sub FillLstDil()
		Dim nDStr As System.Data.DataRow
		Dim lvItem As New System.Windows.Forms.ListViewItem
		Dim row As System.Data.DataRow

		Try
			lstDil.Items.Clear()
			If iView Then
				For Each nDStr In mData.Tables("parcel").Rows
					lvItem = New System.Windows.Forms.ListViewItem
					lvItem.Tag = nDStr("id")
					lvItem.ImageIndex = 3

					If nDStr("actual") = True Then
						lvItem.BackColor = System.Drawing.Color.LightYellow
					Else
						lvItem.BackColor = System.Drawing.Color.LightSteelBlue
					End If

					lvItem.Text = "Ділянка № " & nDStr("sc")
					lstDil.Items.Add(lvItem)
				Next
			Else
                For Each nDStr In mData.Tables("ownship").Rows
                    lvItem = New System.Windows.Forms.ListViewItem
                    lvItem.Tag = nDStr("parcel_id")
                    lvItem.ImageIndex = 4

                    ' Only the first matching parcel sets the color. With no match, the item keeps
                    ' its default back color.
                    For Each row In mData.Tables("parcel").Select("id=" & nDStr("parcel_id"))
                        If row("actual") = True Then
                            lvItem.BackColor = System.Drawing.Color.LightYellow
                        Else
                            lvItem.BackColor = System.Drawing.Color.LightSteelBlue
                        End If
                        Exit For
                    Next

                    lvItem.Text = nDStr("nm")
                    lstDil.Items.Add(lvItem)
                Next
			End If

		Catch
		End Try
	End Sub

End Class
