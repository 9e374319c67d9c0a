''' <summary>
''' This form never fills lstFile itself, so whoever opens it must add the lines.
''' </summary>
Public Class frmLst
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
