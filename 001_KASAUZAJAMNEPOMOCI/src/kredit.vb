Public Class kredit

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		lblClan.Text = KONEKCIJA.izm_ime & " " & KONEKCIJA.izm_prezime
		lblUlog.Text = KONEKCIJA.PR_UL
	End Sub

	Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim iznos As Integer = CInt(txtIznos.Text)
		Dim rate As Integer = CInt(txtBrRata.Text)

		' Every instalment but the last is the whole part of the share; the last takes the rest,
		' so 1000 in 3 gives 333, 333 and 334.
		KONEKCIJA.iznos_kr = txtIznos.Text
		KONEKCIJA.br_rata = txtBrRata.Text
		KONEKCIJA.izn_rata = iznos \ rate
		KONEKCIJA.zad_rata = iznos - KONEKCIJA.izn_rata * (rate - 1)
		KONEKCIJA.upisi_kredit()
		Me.Close()
	End Sub

End Class
