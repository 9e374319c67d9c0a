' Edits a group of shared values: the texts sOrgan, sRaiZem and sGolova, a coordinate mode iKoord,
' a mode iH and a parameter sParametr. On load the form copies these values into its controls. The
' three texts are written back only when bOk is pressed. The radio button, t2 and cmb2 handlers
' write iKoord, iH and sParametr as soon as they fire, so those changes remain even after bNo
' closes the form. Coordinate mode 2 replaces the free-text box t2 with the combo cmb2 as the
' parameter editor.
Option Strict Off
Option Explicit On

Public Class frmOrgan

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

    Private Sub frmOrgan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tOrgan.Text = sOrgan
        tRaiZem.Text = sRaiZem
        tGolova.Text = sGolova

        ' The stored parameter goes into cmb2 first (selecting it when it is one of the items), so
        ' that the radio button handlers below read it back instead of replacing it.
        cmb2.Text = sParametr
        ' Checking a radio button raises its handler, which sets iKoord again and switches between
        ' t2 and cmb2. If iKoord is outside 0 to 3, no button is checked.
        Select Case iKoord
            Case 0 : r0.Checked = True
            Case 1 : r1.Checked = True
            Case 2 : r2.Checked = True
            Case 3 : r3.Checked = True
        End Select

        Select Case iH
            Case 0 : h0.Checked = True
            Case 1 : h1.Checked = True
            Case 2 : h2.Checked = True
        End Select

        ' The editors are also set here directly, so a mode with no matching radio button (for
        ' example iKoord = 5) still shows t2 holding sParametr.
        If iKoord = 2 Then
            cmb2.Visible = True
            t2.Visible = False
            cmb2.Text = sParametr
        Else
            cmb2.Visible = False
            t2.Visible = True
            t2.Text = sParametr
        End If

    End Sub

	Private Sub bNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNo.Click
		Me.Close()
	End Sub

	Private Sub bOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOk.Click
		sOrgan = tOrgan.Text
		sRaiZem = tRaiZem.Text
		sGolova = tGolova.Text
		Me.Close()
	End Sub

	Private Sub r0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r0.CheckedChanged
		iKoord = 0
		cmb2.Visible = False
		t2.Visible = True
		' Writing t2.Text raises t2_TextChanged, which stores the same text back into sParametr.
		t2.Text = sParametr
	End Sub

	Private Sub r1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r1.CheckedChanged
		iKoord = 1
		cmb2.Visible = False
		t2.Visible = True
		t2.Text = sParametr
	End Sub

	Private Sub r2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r2.CheckedChanged
		iKoord = 2
		cmb2.Visible = True
		t2.Visible = False
		' Mode 2 takes the parameter from the combo, so any value typed into t2 is replaced.
		sParametr = cmb2.Text
	End Sub

	Private Sub r3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles r3.CheckedChanged
		iKoord = 3
		cmb2.Visible = False
		t2.Visible = True
		t2.Text = sParametr
	End Sub

	Private Sub cmb2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb2.SelectedIndexChanged
		sParametr = cmb2.Text
	End Sub

	''' <summary>
	''' Each edit is stored as it is made, not when bOk is pressed.
	''' </summary>
	Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
		sParametr = t2.Text
	End Sub

    Private Sub h0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles h0.CheckedChanged
        iH = 0
    End Sub

    Private Sub h1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles h1.CheckedChanged
        iH = 1
    End Sub

    Private Sub h2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles h2.CheckedChanged
        iH = 2
    End Sub

End Class
