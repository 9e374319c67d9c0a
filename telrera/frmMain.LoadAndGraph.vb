' Builds the main form's start-up state and draws a single parcel outline into a picture box, and
' also collects the parcels that share boundary points with a given one. GetSm walks the "point"
' table and feeds each neighbouring object id to AddSm, which keeps iSm free of duplicates.
' DrawGraph asks GetMap for a fresh bitmap and its Graphics, then has DrawingPoints turn the
' parcel's coordinates from the "pkt" table into screen points fitted to the box. Nothing is drawn
' if any of those steps throws, because the exception is swallowed.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub GetSm(ByVal pId As Integer)
        ' Resets the list to one element, which holds 0, so the result keeps that leading entry.
        ReDim iSm(0)
        Dim rws(), dr() As DataRow
        Dim r, r1 As DataRow
        ' Takes every point row of parcel pId; obj_type=1 marks parcel rows here.
        dr = mData.Tables("point").Select("obj_id=" & pId & " And obj_type=1")
        For Each r In dr
            ' A neighbour is any other parcel that has a row with the same point_id, so each
            ' shared vertex can add one or more neighbours.
            rws = mData.Tables("point").Select("obj_id<>" & pId & " And obj_type=1 And point_id=" & r("point_id"))
            For Each r1 In rws
                AddSm(CInt(r1("obj_id")))
            Next
        Next
    End Sub
    ''' <summary>
    ''' Appends ObjId to iSm only if it is not already there, using a linear scan. Because iSm
    ''' starts with 0, an ObjId of 0 always counts as present.
    ''' </summary>
    Private Sub AddSm(ByVal ObjId As Integer)
        Dim bMy As Boolean = False
        For i As Integer = 0 To iSm.Length - 1
            If iSm(i) = ObjId Then
                bMy = True
                Exit For
            End If
        Next
        If Not bMy Then
            Dim iMyLenght As Integer = iSm.Length
            ' ReDim Preserve keeps the old values and grows the array by exactly one slot.
            ReDim Preserve iSm(iMyLenght)
            iSm(iMyLenght - 1) = ObjId
        End If
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetRegValue runs before anything else, so iProgramm is read only after it.
        GetRegValue()
        bGetAdr = False

        ' The frmKK instance is created only to read its default size into Size_H and Size_W, and
        ' is then dropped without being shown.
        Dim f As New frmKK()
        Size_H = f.Height
        Size_W = f.Width
        f = Nothing

        ' Mode 1 disables the registration menu and sets iMyKode. Any other value enables
        ' registration and marks the caption as DEMO or unknown.
        Select Case iProgramm
            Case 1
                mnuReg.Enabled = False
                iMyKode = True
                Me.Text = "Обмінні файли (Для району)/(Центр ДЗК)"
            Case 2
                mnuReg.Enabled = True
                iMyKode = False
                Me.Text = "Обмінні файли (Для району)/(Центр ДЗК) (DEMO)"
            Case Else
                mnuReg.Enabled = True
                iMyKode = False
                Me.Text = "Обмінні файли (Для району)/(Центр ДЗК) (???)"
        End Select
        iChekCount = 0
        DilForChek = 0
        iView = True
        bSort = False

        sZone = ""
        sOrgan = ""
        sRaiZem = ""
        sGolova = ""

        iKoord = 2
        sParametr = "X"

        iArt = 0
        ' Context-menu item 3 stays off until lstInfo_SelectedIndexChanged finds a valid single
        ' selection.
        ContextMenu1.MenuItems(3).Enabled = False
        iH = 1

        HowSave = True
        tmr.Enabled = True
        tbInfo.Buttons(12).Enabled = False

        cmbValKey.SelectedIndex = 0
        cmbOper.SelectedIndex = 0
        cmbStr.SelectedIndex = 0

        kls.MyPath = Application.StartupPath.ToString
        parcelId = 0
        NewValue = ""
        lKoatu.Text = "КОАТУ: " & koatu
        stBar.Panels(1).Text = "ДЗК"

        CurrentButton = 2

    End Sub
    Private Sub UbNull()
        ' Sets the "bool" column to True on every parcel row, whatever its current value.
        For Each r As DataRow In mData.Tables("parcel").Rows
            r("bool") = True
        Next
    End Sub
    Private Sub lstInfo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstInfo.SelectedIndexChanged
        ' Acts only when exactly one item is selected. Any other count clears the main selection
        ' state.
        If lstInfo.SelectedItems.Count > 0 And lstInfo.SelectedItems.Count < 2 Then
            mainKey = lstInfo.SelectedItems(0).Tag
            If mainKey.Length > 0 Then
                mainVal = lstInfo.SelectedItems(0).SubItems(1).Text
                myComment = lstInfo.SelectedItems(0).SubItems(2).Text
                ' The last two characters of the Tag give the key kind, and Val reads the leading
                ' number. For example, Tag "15cn" gives mainKey "cn" and mainId 15.
                mainKey = mainKey.Substring(mainKey.Length - 2, 2)
                mainId = Val(lstInfo.SelectedItems(0).Tag)

                ' Menu item 3 is enabled only when a parcel is open, the item has a positive id
                ' and the item is of kind "cn".
                If parcelId > 0 And mainId > 0 And mainKey = "cn" Then
                    ContextMenu1.MenuItems(3).Enabled = True
                Else
                    ContextMenu1.MenuItems(3).Enabled = False
                End If
            End If
        Else
            ContextMenu1.MenuItems(3).Enabled = False
            mainKey = ""
            mainId = 0
            mainVal = ""
        End If
        ' A multiple selection in lstDil overrides the choice above and always disables item 3.
        If lstDil.SelectedItems.Count > 1 Then
            ContextMenu1.MenuItems(3).Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Replaces the box image with a blank bitmap the size of the box and disposes the old one. The
    ''' caller owns the returned Graphics and must dispose it, as DrawGraph does.
    ''' </summary>
    Private Function GetMap(ByVal PBox As PictureBox) As Graphics
        Dim bm As Bitmap = New Bitmap(PBox.Width, PBox.Height)
        If Not PBox.Image Is Nothing Then PBox.Image.Dispose()
        PBox.Image() = bm
        Dim gra As Graphics
        gra = Graphics.FromImage(bm)
        Return gra
    End Function
    ''' <summary>
    ''' Converts the vertices of parcel myId into pixel points that fit inside PBox with a 20-pixel
    ''' margin. If any step throws, the function returns Nothing.
    ''' </summary>
    Private Function DrawingPoints(ByVal PBox As PictureBox, ByVal myId As Integer) As Point()
        Const MyIndent As Integer = 20
        Const MyCoefInd As Integer = 20

        Dim X As Double
        Dim imax As Integer = PBox.Height - MyIndent
        Dim jmax As Integer = PBox.Width - MyCoefInd
        Dim i As Integer
        Dim MyHeight As Double
        Dim MyWidth As Double
        Dim zHeight, zWidth As Double
        Try
            Dim rws(), dr() As DataRow
            Dim r As DataRow
            Dim sSelect As String = "obj_id=" & myId & " And obj_type=1"
            dr = mData.Tables("point").Select(sSelect)
            Dim iPkt, iPkt1 As RealPK

            ' Both arrays get one slot per point row, filled in the order that Select returns the
            ' rows.
            ReDim iPkt1.x(CInt(dr.Length - 1))
            ReDim iPkt1.y(CInt(dr.Length - 1))

            ReDim iPkt.x(CInt(dr.Length - 1))
            ReDim iPkt.y(CInt(dr.Length - 1))

            i = 0
            For Each r In dr
                sSelect = "id=" & r("point_id")
                rws = mData.Tables("pkt").Select(sSelect)
                Dim r1 As DataRow
                For Each r1 In rws
                    iPkt1.x(i) = CDbl(r1("x"))
                    iPkt1.y(i) = CDbl(r1("y"))
                    i = i + 1
                Next
            Next
            Dim maxX, maxY, minX, minY As Double
            Dim DX, DY As Double
            Dim Mp() As Point
            maxX = 0
            maxY = 0
            minX = 10000000
            minY = 10000000

            For i = 0 To iPkt1.x.Length - 1
                If iPkt1.x(i) > maxX Then maxX = iPkt1.x(i)
                If iPkt1.y(i) > maxY Then maxY = iPkt1.y(i)

                If iPkt1.x(i) < minX Then minX = iPkt1.x(i)
                If iPkt1.y(i) < minY Then minY = iPkt1.y(i)
            Next

            ' The scale is the smaller of the two fit ratios, so both extents fit. For example,
            ' usable sizes of 375×275 and extents of 750×500 give 0.5 and 0.55, and 0.5 is chosen.
            zWidth = (jmax - 25) / (maxX - minX)
            zHeight = ((imax - 25) / (maxY - minY))

            If zWidth < zHeight Then
                X = zWidth
            ElseIf zWidth > zHeight Then
                X = zHeight
            ElseIf zWidth = zHeight Then
                X = zWidth
            End If

            ' Shifts all points so that vertex 0 lands at (20,20). The axes are swapped, so screen
            ' x comes from the stored y and screen y from the stored x.
            MyHeight = iPkt1.x(0) - MyIndent
            MyWidth = iPkt1.y(0) - MyIndent

            iPkt.x(0) = MyIndent
            iPkt.y(0) = MyIndent

            For i = 1 To CInt(iPkt1.x.Length - 1)
                iPkt.x(i) = iPkt1.y(i) - MyWidth
                iPkt.y(i) = iPkt1.x(i) - MyHeight
            Next
            For i = 0 To iPkt.x.Length - 1
                iPkt.x(i) = iPkt.x(i) * X
                iPkt.y(i) = iPkt.y(i) * X

                ' Negates y so that larger source values go up on the screen. For example, 5
                ' becomes −5, and 0 is left as it is.
                If iPkt.y(i) > 0 Or iPkt.y(i) < 0 Then
                    iPkt.y(i) = iPkt.y(i) - (iPkt.y(i) * 2)
                Else
                    iPkt.y(i) = iPkt.y(i)
                End If

            Next
            maxX = -10000000
            maxY = -10000000
            minX = 10000000
            minY = 10000000

            For i = 0 To iPkt.x.Length - 1
                If iPkt.x(i) > maxX Then maxX = iPkt.x(i)
                If iPkt.y(i) > maxY Then maxY = iPkt.y(i)

                If iPkt.x(i) < minX Then minX = iPkt.x(i)
                If iPkt.y(i) < minY Then minY = iPkt.y(i)
            Next
            ' The extent is measured again after the flip, and the points are scaled a second time
            ' by the new fit ratio.
            zWidth = (jmax - 25) / (maxX - minX)
            zHeight = ((imax - 25) / (maxY - minY))
            If zWidth < zHeight Then
                X = zWidth
            ElseIf zWidth > zHeight Then
                X = zHeight
            ElseIf zWidth = zHeight Then
                X = zWidth
            End If

            For i = 0 To iPkt.x.Length - 1
                iPkt.y(i) = iPkt.y(i) * X
                iPkt.x(i) = iPkt.x(i) * X

            Next

            ' If the points cross the left or top margin, or the far edge, they are pulled back by
            ' the overshoot.
            If (minX <= MyIndent) Then
                MyHeight = minX - MyIndent
            ElseIf (maxX) >= jmax Then
                MyHeight = maxX - jmax
            Else
                MyHeight = 0
            End If

            If (minY <= MyIndent) Then
                MyWidth = minY - MyIndent
            ElseIf (maxY) >= imax Then
                MyWidth = maxY - imax
            Else
                MyWidth = 0
            End If

            For i = 0 To iPkt.x.Length - 1
                iPkt.y(i) = iPkt.y(i) - MyWidth
                iPkt.x(i) = iPkt.x(i) - MyHeight
            Next

            maxX = -10000000
            maxY = -10000000
            minX = 10000000
            minY = 10000000

            For i = 0 To iPkt.x.Length - 1
                If iPkt.x(i) > maxX Then maxX = iPkt.x(i)
                If iPkt.y(i) > maxY Then maxY = iPkt.y(i)

                If iPkt.x(i) < minX Then minX = iPkt.x(i)
                If iPkt.y(i) < minY Then minY = iPkt.y(i)
            Next

            ' Centres the shape. For example, with jmax 400 and a horizontal span of 300, MyHeight
            ' is 50 and the shape is moved so that minX becomes 50. A value of exactly 15 leaves
            ' that axis unshifted.
            MyHeight = (jmax - (maxX - minX)) / 2
            MyWidth = (imax - (maxY - minY)) / 2

            If MyHeight = 15 Then
                DX = 0
            Else
                DX = MyHeight - minX
            End If

            If MyWidth = 15 Then
                DY = 0
            Else
                DY = MyWidth - minY
            End If

            For i = 0 To iPkt.x.Length - 1
                iPkt.y(i) = iPkt.y(i) + DY
                iPkt.x(i) = iPkt.x(i) + DX
            Next
            ReDim Mp(CInt(iPkt.x.Length - 1))
            For i = 0 To iPkt.x.Length - 1
                ' CInt rounds each coordinate to the nearest integer, with ties going to the even
                ' value.
                Mp(i).X = CInt(iPkt.x(i))
                Mp(i).Y = CInt(iPkt.y(i))
            Next i
            DrawingPoints = Mp
        Catch
        End Try
    End Function
    Private Sub DrawGraph(ByVal id As Integer)
        Dim g As Graphics
        Dim Pts As Point()
        Dim path As New Drawing2D.GraphicsPath

        Dim RedPen As New Pen(Color.DarkRed, 1)
        Dim RedBrush As Brush

        Try
            g = GetMap(pbMapa)
            g.Clear(pbMapa.BackColor)

            ' If DrawingPoints returns Nothing, AddPolygon throws and the box keeps only the
            ' cleared background.
            Pts = DrawingPoints(pbMapa, id)
            path.AddPolygon(Pts)

            RedBrush = New SolidBrush(Color.LightBlue)
            ' Fills the outline light blue first, then draws the dark red edge over it.
            g.FillPath(RedBrush, path)
            g.DrawPath(RedPen, path)
            RedBrush.Dispose()

        Catch
        End Try
        ' Cleanup happens after the Try block, so it also runs when drawing fails. g stays Nothing
        ' if GetMap threw, hence the check.
        If Not g Is Nothing Then g.Dispose()
        path.Dispose() : RedPen.Dispose()
    End Sub

End Class
