' Exports the form's parcels to a text file of field=value lines in a fixed cadastral layout, and
' provides a small helper that adds colored rows to a list view. SaveFileSm walks the parcel rows
' of mData, joins each one to its owner rows in ownship and to its vertices through point and pkt,
' and writes one block per parcel. It also reads iCodePage, koatu and sZone, which come from the
' rest of the form.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Save to File"
    Private Sub SaveFileSm(ByVal fPath As String)
        Dim fstream As System.IO.FileStream
        Dim pCount As Integer = 0
        Dim pCountR As Integer = 0
        Dim dr_t() As DataRow
        Dim dr_o() As DataRow
        Dim dr_p() As DataRow
        Dim dr_pkt() As DataRow
        Dim mHead() As String
        Dim i As Integer = 0
        Dim dr_t1 As DataRow
        Dim dr_o1 As DataRow
        Dim dr_p1 As DataRow
        Dim dr_pkt1 As DataRow
        Dim sAdd As String
        Dim sw As System.IO.StreamWriter
        Dim ar() As String
        Dim ii As Integer
        Dim mX() As Double
        Dim mY() As Double

        ' With no parcel rows the method returns before any file is created, so an existing file
        ' at fPath is left untouched.
        If mData.Tables("parcel").Rows.Count <= 0 Then
            Exit Sub
        End If

        On Error GoTo CloseFile
        fstream = New System.IO.FileStream(fPath, IO.FileMode.Create)
        'Writing lines
        If iCodePage = 1 Then
            ' An iCodePage of 1 selects code page 866; any other value selects 1251.
            sw = New System.IO.StreamWriter(fstream, System.Text.Encoding.GetEncoding(866))
        Else
            sw = New System.IO.StreamWriter(fstream, System.Text.Encoding.GetEncoding(1251))
        End If
        dr_t = mData.Tables("parcel").Select()

        '---head
        sw.WriteLine("# Технология ТЕPPИТОPИЯ, кваpтал")
        sw.WriteLine("BL,BC=""10"",")
        sw.WriteLine("DS=""" & koatu & """" & ",")
        sw.WriteLine("SD=""" & sZone & """" & ",")
        sw.WriteLine("SZ=""га."",")
        sw.WriteLine("DT=""" & VB.Now.ToShortDateString & """" & ",")
        '---участок

        For Each dr_t1 In dr_t
            pCount += 1
            ' Only parcels whose actual flag is False are written, but pCount counts every parcel,
            ' so the numbers can skip: if parcel 2 is actual, the second block written is headed
            ' "# Участок 3".
            If dr_t1.Item("actual") = False Then
                sw.WriteLine("# Участок " & pCount.ToString)
                sw.WriteLine("SR,SC=""" & dr_t1.Item("sc") & """" & ",")
                dr_o = mData.Tables("ownship").Select("parcel_id=" & dr_t1.Item("id"))
                For Each dr_o1 In dr_o
                    sw.WriteLine("NM=""" & dr_o1.Item("nm") & """" & ",")
                Next dr_o1
                Dim sTemp As String = dr_t1.Item("ad")

                sTemp = sTemp.Replace(".", " ")
                ar = sTemp.Split(",".ToCharArray())
                ReDim Preserve ar(5)
                For ii = 0 To (ar.Length - 1)
                    If ar(ii) Is Nothing Then
                        ar(ii) = ""
                    End If
                Next ii

                sw.WriteLine("AD=""""" & ",")
                sw.WriteLine("PF=""" & dr_t1.Item("pf") & """" & ",")
                ' Area is divided by 10000 to match the "га." unit in the header, so 12345 becomes
                ' "1.2345"; the Replace turns a comma decimal separator from the current culture
                ' into a point.
                sw.WriteLine("AS=" & Format(dr_t1.Item("area") / 10000, "0.0000").Replace(",", ".") & ",")
                sw.WriteLine("PS=0.00,")
                sw.WriteLine("MS=0.0000,")
                sw.WriteLine("# Доп. информация")

                sw.WriteLine("FL=""" & dr_t1.Item("fl") & """" & ",")
                sw.WriteLine("TD=""" & dr_t1.Item("td") & """" & ",")

                ' PP and KF are written once per owner, in the same order as the NM lines above.
                For Each dr_o1 In dr_o
                    sw.WriteLine("PP=""" & dr_o1.Item("pp") & """" & ",")
                    sw.WriteLine("KF=""" & dr_o1.Item("kf") & """" & ",")
                Next dr_o1
                dr_p = mData.Tables("point").Select("obj_id=" & dr_t1.Item("id") & " And obj_type=1")
                pCountR = 0
                ' The vertex arrays are emptied for each parcel so that vertices from the previous
                ' parcel are not carried over.
                ReDim mX(-1), mY(-1), mHead(-1)
                For Each dr_p1 In dr_p
                    ' Each pkt row found extends the three parallel arrays by one, so mX, mY and
                    ' mHead always have the same length.
                    dr_pkt = mData.Tables("pkt").Select("id=" & dr_p1.Item("point_id"))
                    For Each dr_pkt1 In dr_pkt
                        ReDim Preserve mX(pCountR)
                        ReDim Preserve mY(pCountR)
                        ReDim Preserve mHead(pCountR)
                        mX(pCountR) = dr_pkt1.Item("x")
                        mY(pCountR) = dr_pkt1.Item("y")
                        mHead(pCountR) = dr_pkt1.Item("pn")
                        pCountR += 1
                    Next dr_pkt1
                Next dr_p1
                ' Every vertex except the last ends with a trailing comma; with 3 vertices, N=1
                ' and N=2 are written here and N=3 below without the comma.
                For i = 0 To mX.Length - 2
                    sw.WriteLine("N=" & (i + 1).ToString & ",NP=" & """" & mHead(i) & """" & ",X=" & Format(mX(i), "0.00").Replace(",", ".") & ",Y=" & Format(mY(i), "0.00").Replace(",", ".") & "," & "MX=0.00,MY=0.00,")
                Next i
                pCountR = mX.Length - 1
                ' If the parcel has no vertices, pCountR is -1 and no N line is written.
                If pCountR >= 0 Then sw.WriteLine("N=" & (pCountR + 1).ToString & ",NP=" & """" & mHead(pCountR) & """" & ",X=" & Format(mX(pCountR), "0.00").Replace(",", ".") & ",Y=" & Format(mY(pCountR), "0.00").Replace(",", ".") & "," & "MX=0.00,MY=0.00")
            End If
        Next dr_t1


        ' The writer is closed first so its buffered text is flushed to the stream before the
        ' stream closes.
        sw.Close()
        fstream.Close()
        Exit Sub
CloseFile:
        ' A failed write still closes the file, and the error goes on to the caller.
        If Not fstream Is Nothing Then fstream.Close()
        Throw Err.GetException()
    End Sub

#End Region


    ''' <summary>
    ''' Appends one item with the given text and background color to the end of lst.
    ''' </summary>
    Private Sub AddListItem(ByVal lValue As String, ByVal lst As System.Windows.Forms.ListView, ByVal mColor As System.Drawing.Color)

        Dim item As New ListViewItem

        item = New ListViewItem
        item.Text = lValue

        item.BackColor = mColor
        lst.Items.Add(item)

    End Sub


End Class
