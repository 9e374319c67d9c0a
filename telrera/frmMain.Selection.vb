' Selection, toolbar and conversion handlers for the main form, all working on the shared mData
' DataSet and the lstDil parcel list, whose item Tags hold parcel ids. SelectMe turns a search key
' and value into a DataTable.Select filter on parcel, ownship or part and selects the matching
' parcels in lstDil. The toolbar handler deletes, includes or excludes the selected parcels, and
' ReCount runs after each change. ReBilds and SetNewKeys rewrite the key strings of the included
' parcels between two layouts. MakeUgd gives each included parcel without parts a default part
' that copies its points.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Selection only adds to what is already selected in lstDil and never clears it. A bad column
	''' name or filter makes Select throw, and the Catch shows the message.
	''' </summary>
	Private Sub SelectMe(ByVal key As String, ByVal bHow As String, ByVal sVal As String, _
	ByVal iSelInd As Short)
		Dim oRow As DataRow
		Dim RowFind As DataRow()
		Dim sFind As String
		Dim lstItem As ListViewItem
		Dim kindProp As Byte
		Dim oRow01 As DataRow
		Dim RowFind01 As DataRow()

		Try
			If mData.Tables("parcel").Rows.Count > 0 Then
				If sVal.Length > 0 Then
					'find kind prop
					If iSelInd >= 0 And iSelInd <= 16 Then
						kindProp = 1
					ElseIf iSelInd >= 18 And iSelInd <= 25 Then
						kindProp = 2
					ElseIf iSelInd >= 27 And iSelInd <= 28 Then
						kindProp = 3
					Else
						kindProp = 0
					End If
					'make find string
					sVal = sVal.Replace("'", "''")
					sFind = ""
					Select Case kindProp
						Case 1	'from parcel
							If key = "AS" Then
								' Numeric keys compare with the operator from cmbOper, and the
								' value is not quoted. Str puts a leading space before a
								' non-negative number, so ">" with "12,5" gives "area >  12".
								sFind = "area " & cmbOper.Text & " " & Str(Val(sVal))
							ElseIf key = "KZ" Then
								sFind = "kz " & cmbOper.Text & " " & Str(Val(sVal))
							ElseIf key = "ZN" Then
								sFind = "zn " & cmbOper.Text & " " & Str(Val(sVal))
							Else
								If bHow = "=" Then
									sFind = key.ToLower & " ='" & sVal & "'"
								Else 'looks alike mode
									' bHow is the filter operator, for example LIKE, and the value
									' is wrapped in % wildcards so it matches anywhere in the
									' field. "ab" gives "name LIKE '%ab%'".
									sFind = key.ToLower & " " & bHow & " '%" & sVal & "%'"
								End If
							End If
							RowFind = mData.Tables("parcel").Select(sFind)
							For Each oRow In RowFind
								For Each lstItem In lstDil.Items
									If Val(lstItem.Tag) = oRow.Item("id") Then lstItem.Selected = True
								Next
							Next

						Case 2	'from ownship
							If bHow = "=" Then
								sFind = key.ToLower & " ='" & sVal & "'"
							Else 'looks alike mode
								sFind = key.ToLower & " " & bHow & " '%" & sVal & "%'"
							End If
							RowFind01 = mData.Tables("ownship").Select(sFind)
							For Each oRow01 In RowFind01
								' Ownship rows point to their parcel through parcel_id, so each
								' hit is mapped back to a parcel row before the list items are
								' matched.
								RowFind = mData.Tables("parcel").Select("id=" & oRow01.Item("parcel_id"))
								For Each oRow In RowFind
									For Each lstItem In lstDil.Items
										If Val(lstItem.Tag) = oRow.Item("id") Then lstItem.Selected = True
									Next
								Next
							Next

						Case 3 'from part
							If key = "AL" Then
								sFind = "area " & cmbOper.Text & " " & Str(Val(sVal))
							Else
								If bHow = "=" Then
									sFind = key.ToLower & " ='" & sVal & "'"
								Else 'looks alike mode
									sFind = key.ToLower & " " & bHow & " '%" & sVal & "%'"
								End If
							End If
							RowFind01 = mData.Tables("part").Select(sFind)
							For Each oRow01 In RowFind01
								RowFind = mData.Tables("parcel").Select("id=" & oRow01.Item("parcel_id"))
								For Each oRow In RowFind
									For Each lstItem In lstDil.Items
										If Val(lstItem.Tag) = oRow.Item("id") Then lstItem.Selected = True
									Next
								Next
							Next
					End Select
					ReCount()
				Else
					MsgBox("Відсутнє значення фільтру...", MsgBoxStyle.Information, "Додаткова інформація")
				End If
			Else
				MsgBox("Немає чого фільтрувати...", MsgBoxStyle.Information, "Додаткова інформація")
			End If
		Catch
			MsgBox(Err.Description, MsgBoxStyle.Critical, "Додаткова інформація")
		End Try

	End Sub

	''' <summary>
	''' Colours the list item whose Tag equals id: yellow when bool is True, steel blue otherwise,
	''' the same colours bIn and bOut use. It stops at the first match.
	''' </summary>
	Private Sub ReFillLstDils(ByVal id As Integer, ByVal bool As Boolean)
		Dim lstItem As ListViewItem

		For Each lstItem In lstDil.Items
			If lstItem.Tag = id.ToString Then
				If bool Then
					lstItem.BackColor = Color.LightYellow
				Else
					lstItem.BackColor = Color.LightSteelBlue
				End If
				Exit For
			End If
		Next

	End Sub

	Private Sub cmbValKey_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbValKey.SelectedIndexChanged
		' Only these indices show the operator combo used by the numeric comparisons in SelectMe.
		' The others show the text value combo.
		If cmbValKey.SelectedIndex = 1 Or cmbValKey.SelectedIndex = 6 Or cmbValKey.SelectedIndex = 2 Or cmbValKey.SelectedIndex = 28 Then
			cmbOper.Visible = True
			cmbStr.Visible = False
		Else
			cmbOper.Visible = False
			cmbStr.Visible = True
		End If

	End Sub

	Private Sub mnuMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMe.Click
		Dim s As String

		s = "Програма призначена для підготовки файлів" & Chr(13) & _
		"формату *.in4 для здачі інформації в систему"
		s = s & Chr(13) & _
		Chr(34) & "Кадастровий офіс" & Chr(34) & " та підрозділи ДЗК" & Chr(13) & "Версия продукта 2.1.4"
		s = s & Chr(13) & "e-mail: support@mail.example"
		MsgBox(s, MsgBoxStyle.Information, "Додаткова інформація")

	End Sub

#Region " tbServ_ButtonClick "

	Private Sub tbServ_ButtonClick(ByVal sender As Object, _
	ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbServ.ButtonClick
		Dim oRow, oRow01 As DataRow
		Dim RowFind() As DataRow
		Dim lstItem As ListViewItem

		If mData.Tables("parcel").Rows.Count > 0 Then
			If lstDil.SelectedItems.Count > 0 Then
				' The button Tag picks the action. Nothing happens unless parcels exist and at
				' least one list item is selected.
				Select Case e.Button.Tag
					Case "bDel"
						If MsgBox("Ви дійсно бажаєте видалити " & lstDil.SelectedItems.Count & " ділянок ?...", MsgBoxStyle.YesNo, "Додаткова інформація") = MsgBoxResult.Yes Then
							' Each selected parcel is removed with its dependants: ownship rows,
							' part rows with their obj_type 2 points, and its own obj_type 1
							' points. The list item goes last.
							For Each lstItem In lstDil.SelectedItems
								RowFind = mData.Tables("parcel").Select("id=" & lstItem.Tag)
								'delete parcel
								For Each oRow In RowFind
									oRow.Delete()
								Next
								'delete ownship
								RowFind = mData.Tables("ownship").Select("parcel_id=" & lstItem.Tag)
								For Each oRow In RowFind
									oRow.Delete()
								Next
								'delete part
								RowFind = mData.Tables("part").Select("parcel_id=" & lstItem.Tag)
								For Each oRow In RowFind
									' the part's own points go with it
									For Each oRow01 In mData.Tables("point").Select("obj_type=2 And obj_id=" & oRow.Item("id"))
										oRow01.Delete()
									Next
									oRow.Delete()
								Next
								'delete point
								RowFind = mData.Tables("point").Select("obj_type=1")
								For Each oRow In RowFind
									If oRow.Item("obj_id") = Val(lstItem.Tag) Then oRow.Delete()
								Next
								'delete lstDil
								lstItem.Remove()
							Next
							ReCount()
						End If

					Case "bIn"
						For Each lstItem In lstDil.SelectedItems
							RowFind = mData.Tables("parcel").Select("id=" & lstItem.Tag)
							For Each oRow In RowFind
								' actual and fl are kept in step, True with "1" and False with
								' "0", and the list colour follows them.
								oRow.Item("actual") = True
								oRow.Item("fl") = "1"
								lstItem.BackColor = Color.LightYellow
							Next
						Next
						ReCount()

					Case "bOut"
						For Each lstItem In lstDil.SelectedItems
							RowFind = mData.Tables("parcel").Select("id=" & lstItem.Tag)
							For Each oRow In RowFind
								oRow.Item("actual") = False
								oRow.Item("fl") = "0"
								lstItem.BackColor = Color.LightSteelBlue
							Next
						Next
						ReCount()

					Case "tbAutoFill"
						AutoFillKK()

				End Select
			End If
		End If


	End Sub

	Private Sub AutoFillKK()

		Try

		Catch ex As Exception

			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Додаткова інформація")
		End Try
	End Sub

#End Region

#Region " myView "

	Private Sub myView(ByVal b As Boolean, ByVal v As Byte)

		Select Case v
			Case 1

			Case 2

		End Select
	End Sub


	''' <summary>
	''' Only parcels with actual=True are converted: their pz and pv, plus pp of each linked ownship
	''' row. newReg 1 or 2 picks the direction in SetNewKeys. An error shows the message, and rows
	''' converted before it keep their new values.
	''' </summary>
	Private Sub ReBilds(ByVal newReg As Byte)
		Dim oNewRow, oNewRow_pp As DataRow

		Try
			For Each oNewRow In mData.Tables("parcel").Select("actual=True")
				'change pz,
				oNewRow.Item("pz") = SetNewKeys("pz", oNewRow.Item("pz"), newReg)
				'change pv
				oNewRow.Item("pv") = SetNewKeys("pv", oNewRow.Item("pv"), newReg)

				For Each oNewRow_pp In mData.Tables("ownship").Select("parcel_id=" & oNewRow.Item("id"))
					oNewRow_pp.Item("pp") = SetNewKeys("pp", oNewRow_pp.Item("pp"), newReg)
				Next
			Next

			MsgBox("Автоперпеведення здійснено успішно !", MsgBoxStyle.Information, "Додаткова Інформація")

		Catch
			MsgBox(Err.Description, MsgBoxStyle.Critical, "Додаткова Інформація")
		End Try
	End Sub

	''' <summary>
	''' Converts one comma-separated key value by key name and direction. Any exception, such as too
	''' few fields or a koatu shorter than 8 characters, returns oldVal unchanged. A key or oper
	''' that no case handles returns Nothing.
	''' </summary>
	Private Function SetNewKeys(ByVal key As String, ByVal oldVal As String, ByVal oper As Byte) As String
		Dim newVal As String

		Try
			Select Case key
				Case "pz"
					Select Case oper
						Case 1 'otrimannya pz
							Dim a() As String
							Dim b() As String

							a = oldVal.Split(",")
							' The third field is split on spaces, and the piece count decides the
							' layout. "x,A,12 p 34 q" gives 4 pieces and builds the first 8 koatu
							' characters, then ",В,A,0,12,34", using pieces 0 and 2 as numbers.
							b = a(2).Split(" ")
							If b.Length = 4 Then
								newVal = mdlMain.koatu.Substring(0, 8) & ",В," & a(1) & ",0," & Val(b(0)) & "," & Val(b(2))
							ElseIf b.Length = 5 Then
								newVal = mdlMain.koatu.Substring(0, 8) & ",В," & a(1) & "," & b(4) & "," & Val(b(0)) & "," & Val(b(2))
							ElseIf b.Length = 6 Then
								newVal = mdlMain.koatu.Substring(0, 8) & ",В," & a(1) & "," & b(5) & "," & Val(b(0)) & "," & Val(b(2))
							Else
								newVal = mdlMain.koatu.Substring(0, 8) & ",В," & a(1) & "," & a(2) & ",0,0"
							End If

						Case 2
							Dim afl() As String

							afl = oldVal.Split(",")
							' A "0" in field 4 or 5 gives the short form from fields 2 and 3.
							' Otherwise fields 4 and 5 go into the longer text form.
							If afl(4) = "0" Or afl(5) = "0" Then
								newVal = "РВ," & afl(2) & "," & afl(3) & ",-"
							Else
								newVal = "РС," & afl(2) & "," & afl(4) & " сесії " & afl(5) & " скликання,-"
							End If
					End Select
				Case "pp"
					Select Case oper
						Case 1
							Dim a(), b() As String
							a = oldVal.Split(",")
							b = a(2).Split(" ")
							' Growing b to three slots lets b(1) be read even when the third field
							' had no space. The added slots are Nothing, so b(1) is set to "", and
							' "AB" yields "У,AB,,…".
							ReDim Preserve b(2)
							If b(1) = Nothing Then b(1) = ""
							newVal = "У," & b(0) & "," & b(1) & ",Не відомо,01/01/1901"
						Case 2
							Dim a() As String
							a = oldVal.Split(",")
							newVal = "804,ПВ," & a(1) & " " & a(2)
					End Select
				Case "pv"
					Select Case oper
						Case 1
							newVal = "В"
						Case 2
							newVal = "ВЛ,-"
					End Select
			End Select
		Catch
			newVal = oldVal
		End Try

		Return newVal

	End Function


	Private Sub mnuDzkReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDzkReg.Click
		ReBilds(2)
	End Sub

	Private Sub mnuRegDzk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegDzk.Click
		ReBilds(1)
	End Sub

#End Region

	''' <summary>
	''' Each included parcel with no part row gets one default part. The parcel's obj_type 1 points
	''' are copied as obj_type 2 points of the new part with the same point_id and point_pp, and
	''' then ReArea recomputes areas.
	''' </summary>
	Private Sub MakeUgd()
		Dim oNewRow, oNewRow03 As DataRow
		Dim oNewPoint, oPoint As DataRow
		Dim SaveId As Integer

		Try
			If mData.Tables("parcel").Rows.Count > 0 Then
				For Each oNewRow In mData.Tables("parcel").Select("actual=True")
					'spochatku probuechmo znajti chastku v tabltsi part i jaks ne vipadok mda
					If mData.Tables("part").Select("parcel_id=" & oNewRow.Item("id")).Length = 0 Then
						'dodati novuy rjadok dlja cjugo vipadky
						oNewRow03 = mData.Tables("part").NewRow
						oNewRow03.Item("cn") = "5,рілля"
						oNewRow03.Item("parcel_id") = oNewRow.Item("id")
						mData.Tables("part").Rows.Add(oNewRow03)

						'rasshiriti pointi pit novu chastky...
						SaveId = oNewRow03.Item("id")
						' The filter matches on obj_id only, so points of other object types that
						' share the number are skipped by the obj_type check below.
						For Each oPoint In mData.Tables("point").Select("obj_id=" & oNewRow.Item("id"))
							If oPoint.Item("obj_type") = 1 Then 'ce parcel
								oNewPoint = mData.Tables("point").NewRow
								oNewPoint.Item("obj_type") = 2
								oNewPoint.Item("obj_id") = SaveId
								oNewPoint.Item("point_id") = oPoint.Item("point_id")
								oNewPoint.Item("point_pp") = oPoint.Item("point_pp")
								mData.Tables("point").Rows.Add(oNewPoint)
							End If
						Next
					End If
				Next
				'rozrahuvati ploschu rilli

				ReArea()


				MsgBox("Операцію успішно проведено !", MsgBoxStyle.Information, "Додаткова інформація")
			Else
				MsgBox("Немає даних для роботи...", MsgBoxStyle.Exclamation, "Додаткова інформація")
			End If

		Catch
			MsgBox(Err.Description, MsgBoxStyle.Critical, "Додаткова інформація")
		End Try

	End Sub

	''' <summary>
	''' Stores the id of the first orenda row for the parcel and enables its delete button. With no
	''' row, the button is disabled and OrendaId keeps its old value. On an error, OrendaId becomes
	''' 0.
	''' </summary>
	Private Sub GetOrendaId(ByVal p_id As Integer)
		Dim RowFind() As DataRow
		Dim oRow As DataRow

		Try
			RowFind = mData.Tables("orenda").Select("parcel_id=" & p_id)
			For Each oRow In RowFind
				OrendaId = oRow.Item("id")
				bDelOrenda.Enabled = True
				Exit Sub
			Next

			bDelOrenda.Enabled = False

		Catch ex As Exception
			OrendaId = 0
			bDelOrenda.Enabled = False
		End Try

	End Sub

End Class
