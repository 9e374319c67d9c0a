Public Class MyLib
    Public MyPath As String
    Public Sub FillCmbCls(ByVal lst As ListView, ByVal key As String, ByVal current As String)
    End Sub
    Public Sub FillCmbClsNew(ByVal lst As ListView, ByVal key As String, ByVal oldKey As String)
    End Sub
    Public Sub FillTerra(ByVal lst As ListView, ByVal level As Integer, ByVal parentId As Integer)
    End Sub
    Public Function GetKoatuByRadaId(ByVal id As Integer) As String
        Return ""
    End Function
    Public Function ChekTerra(ByVal koatu As String) As Boolean
        Return False
    End Function
    Public Function ChekKeyValue(ByVal key As String, ByVal code As String) As String
        Return ""
    End Function
End Class
