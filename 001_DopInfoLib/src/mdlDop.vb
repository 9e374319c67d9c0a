Module mdlDop
    ''' <summary>
    ''' The dialogs hand their result back through sValue; frmTV and frmTM clear it on load and
    ''' leave it empty on cancel.
    ''' </summary>
    Public sValue As String
    Public tmpValue As String = ""
    Public ddx, ddy As Double
    Public nx, ny As Double
    Public Sub GetCheketPV(ByVal mChr As String, ByVal frm As frmPV)
    End Sub

    Public Sub GetCheketPP(ByVal mChr As String, ByVal frm As frmPP)
    End Sub

    Public Sub GetCheketPZ(ByVal mChr As String, ByVal frm As frmPZ)
        Dim sChr As String = mChr
    End Sub

    Public Function SetCheketPV(ByVal frm As frmPV) As String

    End Function

    Public Function SetCheketPP(ByVal frm As frmPP) As String

    End Function

    Public Function SetCheketPZ(ByVal frm As frmPZ) As String

    End Function

End Module
