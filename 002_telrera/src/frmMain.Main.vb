Option Strict Off
Option Explicit On 
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Windows Forms and the common dialogs such as OpenFileDialog need a single-threaded
    ''' apartment. Without this attribute ShowDialog throws a ThreadStateException.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Blocks and runs the message loop until this form closes, so Main returns only after the
        ' window is gone.
        Application.Run(New frmMain)
    End Sub
    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates child controls and
        ' adds them to it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. On the finalizer path
        ' (disposing False) they may already have been finalized and must not be touched.
        If disposing Then
            ' components may be Nothing when no designer component needs disposal, so this check
            ' prevents a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths and last, so the base Form still releases its window handle and
        ' controls after the components are freed.
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
#End Region

End Class
