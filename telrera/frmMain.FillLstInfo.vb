' Fills the lstInfo ListView with the fields of one parcel, then its owners, then its land parts,
' all read from three tables of the mData DataSet. Each section opens with a highlighted "*"
' header row. One row per field follows, with a short upper-case code in the first column, the
' stored value in the second and a description in the third. Which optional fields appear depends
' on mdlMain.CurrentButton, so the same parcel lists differently when that value is 1, 2 or
' anything else. Option Strict Off lets the Object values read from DataRow columns go straight
' into string parameters and comparisons without explicit casts.
Option Strict Off
Option Explicit On
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Rebuilds the whole list on each call; pId is matched against "id" in the parcel table and
	''' against "parcel_id" in the ownership and part tables.
	''' </summary>
	Private Sub FillLstInfo(ByVal pId As Integer)

		Dim Item As New ListViewItem
		Dim i As Short
		Dim CurrentRow As DataRow
		Dim SelectStr As String
		Dim SelRows() As DataRow
		
		' Clearing first keeps rows from a previously shown parcel from piling up across repeated
		' calls.
		lstInfo.Items.Clear()
		' pId is an Integer, so the filter is a bare numeric literal such as "id=42" and needs no
		' quoting.
		SelectStr = "id=" & pId
		' Select returns an array of the matching rows, empty when none match; the parcel header
		' below is still added, but no field rows follow it.
		SelRows = mData.Tables("parcel").Select(SelectStr)
		
		'parcels
		Item = New ListViewItem
        ' Header rows carry an empty Tag, which sets them apart from field rows, whose Tag always
        ' ends in a column name.
        Item.Text = "*"
        Item.SubItems.Add("ДІЛЯНКА")
        Item.BackColor = System.Drawing.Color.AliceBlue
        Item.ForeColor = System.Drawing.Color.Red
		Item.Tag = ""
		lstInfo.Items.Add(Item)
		
		For	Each CurrentRow In SelRows
			
			' The status label reflects the actual flag of the row being listed; if several rows
			' match pId, the last one decides the final text.
			If CurrentRow("actual") = True Then
				lStatus.Text = "Ділянка"
			Else
				lStatus.Text = "Суміжник"
			End If
			
			' Refresh repaints the label at once instead of waiting until the rest of this method
			' has finished filling the list.
			lStatus.Refresh()
			
			'code
			Item = New ListViewItem
			Item.Text = "SR"
			Item.SubItems.Add(CurrentRow.Item("sc"))
            Item.SubItems.Add("Код земельної ділянки (для ДЗК повинен містити 7 символів)")
			Item.BackColor = System.Drawing.Color.White
            ' Each field row's Tag joins an id with the lowercase column name, for example "17sc";
            ' parcel rows take that id from mdlMain.parcelId rather than from pId or the row.
            Item.Tag = mdlMain.parcelId & "sc"
			lstInfo.Items.Add(Item)
			
			'area
			Item = New ListViewItem
			Item.Text = "AS"
            ' The stored area is divided by 10000 and shown with four decimals plus a hectare
            ' suffix, so an area of 25000 becomes "2.5000 га.".
            Item.SubItems.Add(Format(CurrentRow.Item("area") / 10000, "0.0000") & " га.")
            Item.SubItems.Add("Площа земельної ділянки")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "as"
			lstInfo.Items.Add(Item)
			
			'address
			Item = New ListViewItem
			Item.Text = "AD"
			Item.SubItems.Add(CurrentRow.Item("ad"))
            Item.SubItems.Add("Адреса земельної ділянки")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "ad"
			lstInfo.Items.Add(Item)
			
			'owner type
			Item = New ListViewItem
			Item.Text = "PF"
			Item.SubItems.Add(CurrentRow.Item("pf"))
            Item.SubItems.Add("Форма власності")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "pf"
			lstInfo.Items.Add(Item)
			
			'territory
			Item = New ListViewItem
			Item.Text = "TX"
			Item.SubItems.Add(CurrentRow.Item("tx"))
            Item.SubItems.Add("Опис земельної ділянки")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "tx"
			lstInfo.Items.Add(Item)
			
			'owner right
			Item = New ListViewItem
			Item.Text = "PV"
			Item.SubItems.Add(CurrentRow.Item("pv"))
            Item.SubItems.Add("Умови надання земельної ділянки (власність або користування)")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "pv"
			lstInfo.Items.Add(Item)
			
			'row6zem
			Item = New ListViewItem
			Item.Text = "KZ"
			Item.SubItems.Add(CurrentRow.Item("kz"))
            Item.SubItems.Add("Рядок згідно форми 6-зем.")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "kz"
			lstInfo.Items.Add(Item)
			
			'pz
			Item = New ListViewItem
			Item.Text = "PZ"
			Item.SubItems.Add(CurrentRow.Item("pz"))
            Item.SubItems.Add("Підстава надання земельної ділянки")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "pz"
			lstInfo.Items.Add(Item)
			
			'cv
			Item = New ListViewItem
			Item.Text = "CV"
			Item.SubItems.Add(CurrentRow.Item("cv"))
            Item.SubItems.Add("Цільове використання земельної ділянки")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "cv"
			lstInfo.Items.Add(Item)
			
			' When CurrentButton is 1, an extra CP row follows CV; other values skip it.
			If mdlMain.CurrentButton = 1 Then
				
				'cp
				Item = New ListViewItem
				Item.Text = "CP"
				Item.SubItems.Add(CurrentRow.Item("cp"))
                Item.SubItems.Add("Цільове призначення земельної ділянки")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "cp"
				lstInfo.Items.Add(Item)
				
			End If
			
			' This test is separate from the one above, so with CurrentButton 1 the parcel gets CP
			' and then takes the Else branch below, listing a single LM row.
			If CurrentButton = 2 Then
				
				'ev
				Item = New ListViewItem
				Item.Text = "EV"
				Item.SubItems.Add(CurrentRow.Item("ev"))
                Item.SubItems.Add("Відомості про пільги щодо плати за землю")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "ev"
				lstInfo.Items.Add(Item)

				'lm
				Item = New ListViewItem
				Item.Text = "LM"
				Item.SubItems.Add(CurrentRow.Item("lm"))
                Item.SubItems.Add("Накладені сервітути")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "lm"
				lstInfo.Items.Add(Item)

				'ls
				Item = New ListViewItem
				Item.Text = "LS"
				Item.SubItems.Add(CurrentRow.Item("ls"))
                Item.SubItems.Add("Обмеження на використання земельної ділянки")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "ls"
				lstInfo.Items.Add(Item)
				
				'le
				Item = New ListViewItem
				Item.Text = "LE"
				Item.SubItems.Add(CurrentRow.Item("le"))
                Item.SubItems.Add("Оренда земельної ділянки")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "le"
				lstInfo.Items.Add(Item)
				
				'sl
				Item = New ListViewItem
				Item.Text = "SL"
				Item.SubItems.Add(CurrentRow.Item("sl"))
                Item.SubItems.Add("Суборенда земельної ділянки")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "sl"
				lstInfo.Items.Add(Item)
				
				'tm
				Item = New ListViewItem
				Item.Text = "TM"
				Item.SubItems.Add(CurrentRow.Item("tm"))
                Item.SubItems.Add("Грошова оцінка земельної ділянки")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "tm"
				lstInfo.Items.Add(Item)
				
			Else
				'lm
				Item = New ListViewItem
				' This LM row reads the same "lm" column as in the CurrentButton 2 branch, but its
				' description matches the one the LS row uses there.
				Item.Text = "LM"
				Item.SubItems.Add(CurrentRow.Item("lm"))
                Item.SubItems.Add("Обмеження на використання земельної ділянки")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = mdlMain.parcelId & "lm"
				lstInfo.Items.Add(Item)
			End If
			
			
			'td
			Item = New ListViewItem
			Item.Text = "TD"
			Item.SubItems.Add(CurrentRow.Item("td"))
            Item.SubItems.Add("Технічна документація")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "td"
			lstInfo.Items.Add(Item)
			
			'fl
			Item = New ListViewItem
			Item.Text = "FL"
			Item.SubItems.Add(CurrentRow.Item("fl"))
            Item.SubItems.Add("Номер кадастрової справи (0 - ділянка ігнорується)")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "fl"
			lstInfo.Items.Add(Item)
			
			'kk
			Item = New ListViewItem
            Item.Text = "KK"
            Item.SubItems.Add(CurrentRow.Item("kk"))
            Item.SubItems.Add("Повний кадастровий номер земельної ділянки (0 - ділянка приймається)")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = mdlMain.parcelId & "kk"
			lstInfo.Items.Add(Item)
			
			'zn
			Item = New ListViewItem
			Item.Text = "ZN"
			Item.SubItems.Add(CurrentRow.Item("zn"))
            Item.SubItems.Add("Кадастрова зона, до якої належить земельна ділянка")
			' The ZN row closes each parcel block and is the only field row drawn yellow with red
			' text.
			Item.BackColor = System.Drawing.Color.Yellow
			Item.ForeColor = System.Drawing.Color.Red
            Item.Tag = mdlMain.parcelId & "zn"
			lstInfo.Items.Add(Item)
			
		Next CurrentRow
		
        ' The filter switches to the foreign key column and stays in SelectStr, because the part
        ' table query further down reuses it unchanged.
        SelectStr = "parcel_id=" & pId
		' Owner rows come from the "ownship" table; with no match, the owner header still appears
		' with nothing under it.
		SelRows = mData.Tables("ownship").Select(SelectStr)
		
		'owner
		Item = New ListViewItem
        Item.Text = "*"
        Item.SubItems.Add("ВЛАСНИК")
        Item.BackColor = System.Drawing.Color.AliceBlue
        Item.ForeColor = System.Drawing.Color.Red
		Item.Tag = ""
		lstInfo.Items.Add(Item)
		
		For	Each CurrentRow In SelRows
			
			'owner
			Item = New ListViewItem
			Item.Text = "NM"
			Item.SubItems.Add(CurrentRow.Item("nm"))
            Item.SubItems.Add("Назва власника")
            Item.BackColor = System.Drawing.Color.White
            ' Owner tags use each ownership row's own id, so several owners of one parcel get
            ' distinct tags such as "5nm" and "6nm".
            Item.Tag = CurrentRow.Item("id") & "nm"
			lstInfo.Items.Add(Item)
			
			'type
			Item = New ListViewItem
			Item.Text = "TV"
			Item.SubItems.Add(CurrentRow.Item("tv"))
            Item.SubItems.Add("Тип власника")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = CurrentRow.Item("id") & "tv"
			lstInfo.Items.Add(Item)
			
			'address
			Item = New ListViewItem
			Item.Text = "AU"
			Item.SubItems.Add(CurrentRow.Item("au"))
            Item.SubItems.Add("Адреса власника")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = CurrentRow.Item("id") & "au"
			lstInfo.Items.Add(Item)
			
			'kf
			Item = New ListViewItem
            Item.Text = "KF"
            Item.SubItems.Add(CurrentRow.Item("kf"))
            Item.SubItems.Add("Код власника")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = CurrentRow.Item("id") & "kf"
			lstInfo.Items.Add(Item)
			
			' With CurrentButton 1, DN and GR come before PP, and NS, FG, ED and RS follow it; for
			' any other value only NM, TV, AU, KF and PP are listed.
			If mdlMain.CurrentButton = 1 Then
				
				'dn
				Item = New ListViewItem
				Item.Text = "DN"
				Item.SubItems.Add(CurrentRow.Item("dn"))
                Item.SubItems.Add("Дата народження власника")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = CurrentRow.Item("id") & "dn"
				lstInfo.Items.Add(Item)
				
				'gr
				Item = New ListViewItem
				Item.Text = "GR"
				Item.SubItems.Add(CurrentRow.Item("gr"))
                Item.SubItems.Add("Громадянство власника")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = CurrentRow.Item("id") & "gr"
				lstInfo.Items.Add(Item)
				
			End If
			
			'pp
			Item = New ListViewItem
			Item.Text = "PP"
			Item.SubItems.Add(CurrentRow.Item("pp"))
            Item.SubItems.Add("Паспортні дані власника")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = CurrentRow.Item("id") & "pp"
			lstInfo.Items.Add(Item)
			
			If CurrentButton = 1 Then
				
				'ns
				Item = New ListViewItem
				Item.Text = "NS"
				Item.SubItems.Add(CurrentRow.Item("ns"))
                Item.SubItems.Add("Скорочена назва власника (для юридичних осіб)")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = CurrentRow.Item("id") & "ns"
				lstInfo.Items.Add(Item)
				
				'fg
				Item = New ListViewItem
				Item.Text = "FG"
				Item.SubItems.Add(CurrentRow.Item("fg"))
                Item.SubItems.Add("Форма господарювання (для юридичних осіб)")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = CurrentRow.Item("id") & "fg"
				lstInfo.Items.Add(Item)
				
				'ed
				Item = New ListViewItem
				Item.Text = "ED"
				Item.SubItems.Add(CurrentRow.Item("ed"))
                Item.SubItems.Add("Вид економічної діяльності (для юридичних осіб)")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = CurrentRow.Item("id") & "ed"
				lstInfo.Items.Add(Item)
				
				'rs
				Item = New ListViewItem
				Item.Text = "RS"
				Item.SubItems.Add(CurrentRow.Item("rs"))
                Item.SubItems.Add("Дані про реєстрацію (для юридичних осіб)")
                Item.BackColor = System.Drawing.Color.White
                Item.Tag = CurrentRow.Item("id") & "rs"
				lstInfo.Items.Add(Item)
				
			End If
			
		Next CurrentRow
		
		' Relies on SelectStr still holding "parcel_id=" & pId from the ownership query; moving or
		' changing that assignment would change which parts are listed.
		SelRows = mData.Tables("part").Select(SelectStr)
		
		'part
		Item = New ListViewItem
        Item.Text = "*"
		Item.SubItems.Add("УГІДДЯ")
        Item.BackColor = System.Drawing.Color.AliceBlue
		Item.ForeColor = System.Drawing.Color.Red
		Item.Tag = ""
		lstInfo.Items.Add(Item)
		
		' i numbers the parts from 1 in the order Select returns them, so each CN row and the AL
		' row after it share one index; as a Short it holds counts up to 32767.
		i = 0
		For	Each CurrentRow In SelRows
			
			i = i + 1
			
			'part cn
			Item = New ListViewItem
			' The index appears only in the displayed code, e.g. "CN (2)"; the Tag still uses the
			' part row's id plus "cn".
			Item.Text = "CN" & " (" & i & ")"
			Item.SubItems.Add(CurrentRow.Item("cn"))
            Item.SubItems.Add("Тип угіддя")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = CurrentRow.Item("id") & "cn"
			lstInfo.Items.Add(Item)

			'part area
			Item = New ListViewItem
			Item.Text = "AL" & " (" & i & ")"
            ' Part areas use the same division by 10000 and four-decimal format as the parcel
            ' area, so 1234 shows as "0.1234 га.".
            Item.SubItems.Add(Format(CurrentRow.Item("area") / 10000, "0.0000") & " га.")
            Item.SubItems.Add("Площа угіддя")
            Item.BackColor = System.Drawing.Color.White
            Item.Tag = CurrentRow.Item("id") & "al"
			lstInfo.Items.Add(Item)
			
		Next CurrentRow
		
	End Sub

End Class
