' Returns the index of the s vertex just before the first s vertex that exactly equals an m
' vertex, provided that predecessor differs from the m vertex's successor. Both lists are treated
' as closed rings, so s wraps from 0 to its end and m wraps from its end to 0.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Function GetFirstPointForSm(ByVal mX() As Double, ByVal mY() As Double, _
                                        ByVal sX() As Double, ByVal sY() As Double) As Integer
        Dim ret As Integer
        Dim i, k As Integer
        ' The lowest qualifying i wins, and for it the first qualifying k, since the loops return
        ' at once.
        For i = 0 To sX.Length - 1
            For k = 0 To mX.Length - 1
                If sX(i) = mX(k) And sY(i) = mY(k) Then
                    If i > 0 Then
                        If k < mX.Length - 1 Then
                            ' The previous s vertex is tested against the next m vertex, and the
                            ' test passes when they differ in X or in Y.
                            If sX(i - 1) <> mX(k + 1) Or sY(i - 1) <> mY(k + 1) Then
                                ret = i - 1
                                Return ret
                            End If
                        Else
                            If sX(i - 1) <> mX(0) Or sY(i - 1) <> mY(0) Then
                                ret = i - 1
                                Return ret
                            End If
                        End If
                    Else
                        ' With i = 0 the predecessor wraps to the last s vertex, so with 5 s
                        ' vertices the result is 4.
                        If k < mX.Length - 1 Then
                            If sX(sX.Length - 1) <> mX(k + 1) Or sY(sX.Length - 1) <> mY(k + 1) Then
                                ret = sX.Length - 1
                                Return ret
                            End If
                        Else
                            If sX(sX.Length - 1) <> mX(0) Or sY(sX.Length - 1) <> mY(0) Then
                                ret = sX.Length - 1
                                Return ret
                            End If
                        End If
                    End If
                End If
            Next
        Next
        ' Reached only when nothing qualifies, so ret keeps Integer's default of 0.
        Return ret
    End Function

End Class
