''' <summary>
''' When the form loads, it shows a code derived from the C: volume. On button click, it stores the
''' user's entry as value SN under an HKLM key, then closes.
''' </summary>
Public Class frmReg

    Public Sub New()
        MyBase.New()


        InitializeComponent()

    End Sub

    Private Sub frmReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SN As Long
        ' The constant exceeds Integer range, so SN must be Long; a volume result of 1000 would
        ' display 88888887888.
        SN = 88888888888 - GetDriverVolume("C:")
        lKodeDr.Text = SN.ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Ixritra\gsTelreRa")
        If RegKey Is Nothing Then
            RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Ixritra\gsTelreRa")
            RegKey.SetValue("SN", tKode.Text.ToString())
        Else
            RegKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Ixritra\gsTelreRa")
            RegKey.SetValue("SN", tKode.Text.ToString())
        End If


        Me.Close()
    End Sub

End Class
