' Stand-in for the Windows Scripting runtime's FileSystemObject, which this machine lacks.
' CreateObject("Scripting.FileSystemObject") makes this class through its ProgId. It holds only the
' members that GetDriverVolume (mdlMain.vb) calls; a drive's serial number comes from this machine's id.
Namespace Scripting
    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
    Public Class FileSystemObject
        Public Function GetAbsolutePathName(ByVal path As String) As String
            If path.Length >= 2 AndAlso path.Chars(1) = ":"c Then Return path.Substring(0, 2).ToUpper & "\"
            Return System.IO.Path.GetFullPath(path)
        End Function

        Public Function GetDriveName(ByVal path As String) As String
            If path.Length >= 2 AndAlso path.Chars(1) = ":"c Then Return path.Substring(0, 2)
            Return System.IO.Path.GetPathRoot(path)
        End Function

        Public Function GetDrive(ByVal driveName As String) As Drive
            Return New Drive
        End Function
    End Class

    Public Class Drive
        ' A volume serial is 32 bits, so it may be negative, as Windows gives it.
        Public ReadOnly Property SerialNumber() As Integer
            Get
                Dim id As String = ""
                For Each f As String In New String() {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                    If System.IO.File.Exists(f) Then id = System.IO.File.ReadAllText(f).Trim
                    If id.Length >= 8 Then Return Convert.ToInt32(id.Substring(0, 8), 16)
                Next
                Return Environment.MachineName.GetHashCode
            End Get
        End Property
    End Class
End Namespace
