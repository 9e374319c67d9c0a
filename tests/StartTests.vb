Public Class StartTests
    ' J0: Sub Main creates frmMain; its Load reads the registry, which on a new machine holds no
    ' licence code, so the program comes up as the trial.
    <Fact>
    Public Sub StartsAsTrialOnFreshRegistry()
        Using f As New frmMain
            f.Show()
            Assert.EndsWith("(DEMO)", f.Text)
            Assert.Equal(2, CInt(iProgramm))
            Assert.Equal(Application.StartupPath, kls.MyPath)
        End Using
    End Sub
End Class
