' Reshapes a comma-separated list of nine fields, where the first field may hold several
' pipe-separated values, into one nine-field record per value, joined by pipes. Blank or missing
' fields become "-", and any exception yields "Empty".
Option Strict Off
Option Explicit On
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Function SetAUForRegion(ByVal strIn As String) As String
        Dim ss() As String
        Dim ss0(), sshh(), ss2() As String
        Dim i As Short
        Dim ssc As String
        Dim k1, k2 As Short
        Dim strOut As String
        Try
            Dim c(0) As Char
            c(0) = ","c
            ss0 = strIn.Split(c)
            ' Resizes to ten slots so indexes 0 to 8 exist even for short input; fields past the
            ' tenth are dropped.
            ReDim Preserve ss0(9)
            For i = 0 To 8
                If (ss0(i) = "") Then
                    ss0(i) = "-"
                End If
            Next
            Dim c1(0) As Char
            c1(0) = "|"c
            sshh = ss0(0).Split(c1)
            i = sshh.Length - 1
            ReDim ss(i)
            ' Worked example: "a|b,c|d" gives "a,c,-,-,-,-,-,-,-|b,d,-,-,-,-,-,-,-".
            If sshh.Length > 1 Then
                For i = 0 To sshh.Length - 1
                    For k1 = 0 To 8
                        Dim c2(0) As Char
                        c2(0) = "|"c
                        ss2 = ss0(k1).Split(c2)
                        ' Keeps ss2(i) in range; the added slots are Nothing, which equals "" and
                        ' so becomes "-".
                        ReDim Preserve ss2(sshh.Length - 1)
                        For k2 = 0 To ss2.Length - 1
                            ssc = ss2(k2)
                            If (ssc = "") Then
                                ss2(k2) = "-"
                            End If
                        Next
                        ss(i) = ss(i) & ss2(i) & ","
                    Next
                Next
            Else
                For i = 0 To 8
                    ss(0) = ss(0) & ss0(i) & ","
                Next
            End If

            strOut = ""
            For i = 0 To ss.Length - 1
                ' Removes each record's trailing comma; the final Substring then drops the last
                ' pipe.
                ss(i) = ss(i).Substring(0, ss(i).Length - 1)
                strOut = strOut & ss(i) & "|"
            Next
            SetAUForRegion = strOut.Substring(0, strOut.Length - 1)

        Catch
            SetAUForRegion = "Empty"
        End Try

    End Function

End Class
