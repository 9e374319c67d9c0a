''' <summary>
''' Classifiers and territories, read from two UTF-8 text files in MyPath. kls.txt holds one
''' "key;code;name" line per classifier entry, e.g. "gr;804;Україна". terra.txt holds one
''' "id;level;parentId;koatu;name" line per territory: level 1 oblast (parent 0), 2 district,
''' 3 council, 4 settlement; koatu is the full 10-digit code. A settlement's id is its two-digit
''' number within the council, the last two digits of its koatu, since frmTerra appends it to the
''' council's code.
''' </summary>
Public Class MyLib
    ''' <summary>
    ''' Folder of kls.txt and terra.txt. The dialogs that never set it read from the program's
    ''' folder, where the build puts both files.
    ''' </summary>
    Public MyPath As String = Application.StartupPath

    Private Function ReadLines(ByVal sFile As String, ByVal iFields As Integer) As List(Of String())
        Dim sLine As String
        Dim f() As String
        Dim res As New List(Of String())
        For Each sLine In IO.File.ReadAllLines(IO.Path.Combine(MyPath, sFile), System.Text.Encoding.UTF8)
            f = sLine.Split(New Char() {";"c}, iFields)
            If f.Length = iFields Then res.Add(f)
        Next
        Return res
    End Function

    ''' <summary>
    ''' One row per entry of classifier key: Text = code, SubItems(1) = name. The row whose code
    ''' equals current is selected and focused.
    ''' </summary>
    Public Sub FillCmbCls(ByVal lst As ListView, ByVal key As String, ByVal current As String)
        Dim f() As String
        Dim Item As ListViewItem
        lst.Items.Clear()
        For Each f In ReadLines("kls.txt", 3)
            If f(0) = key Then
                Item = New ListViewItem(f(1))
                Item.SubItems.Add(f(2))
                lst.Items.Add(Item)
                If f(1) = current Then
                    Item.Selected = True
                    Item.Focused = True
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The same list for frmKls (keys pv, pz, pp, le); oldKey is the current code.
    ''' </summary>
    Public Sub FillCmbClsNew(ByVal lst As ListView, ByVal key As String, ByVal oldKey As String)
        FillCmbCls(lst, key, oldKey)
    End Sub

    ''' <summary>
    ''' The territories of level under parentId: Text = name, Tag = id (an Integer).
    ''' </summary>
    Public Sub FillTerra(ByVal lst As ListView, ByVal level As Integer, ByVal parentId As Integer)
        Dim f() As String
        Dim Item As ListViewItem
        lst.Items.Clear()
        For Each f In ReadLines("terra.txt", 5)
            If CInt(f(1)) = level And CInt(f(2)) = parentId Then
                Item = New ListViewItem(f(4))
                Item.Tag = CInt(f(0))
                lst.Items.Add(Item)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The first eight digits of the koatu of the oblast, district or council with that id;
    ''' frmTerra adds the two-digit settlement number. "" when there is no such id.
    ''' </summary>
    Public Function GetKoatuByRadaId(ByVal id As Integer) As String
        Dim f() As String
        For Each f In ReadLines("terra.txt", 5)
            If CInt(f(0)) = id And CInt(f(1)) < 4 Then Return f(3).Substring(0, 8)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' True when koatu is the 10-digit code of a territory of any level.
    ''' </summary>
    Public Function ChekTerra(ByVal koatu As String) As Boolean
        Dim f() As String
        For Each f In ReadLines("terra.txt", 5)
            If f(3) = koatu Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The name of code in classifier key, or "" when the code is not in it.
    ''' </summary>
    Public Function ChekKeyValue(ByVal key As String, ByVal code As String) As String
        Dim f() As String
        For Each f In ReadLines("kls.txt", 3)
            If f(0) = key And f(1) = code Then Return f(2)
        Next
        Return ""
    End Function
End Class
