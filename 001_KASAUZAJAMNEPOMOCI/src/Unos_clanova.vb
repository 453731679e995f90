''' <summary>
''' Copies the nine text boxes into KONEKCIJA's shared fields, then calls upisi_novog, which the
''' tests show adding an OSNOVNI and an IZNOSI row, and closes.
''' </summary>
Public Class Unos_clanova

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

	Overridable Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		KONEKCIJA.IME = txtIme.Text
		KONEKCIJA.PREZIME = txtPrezime.Text
		KONEKCIJA.ADRESA = txtAdresa.Text
		KONEKCIJA.TEL = txtTel.Text
		KONEKCIJA.txt_gr = txtGr.Text
		KONEKCIJA.izn_up = txtIznUp.Text
		KONEKCIJA.sum_up = txtSumUp.Text
		KONEKCIJA.izn_kr = txtIznKr.Text
		KONEKCIJA.sum_kr = txtSumKr.Text
		KONEKCIJA.upisi_novog()
		Me.Close()
	End Sub

End Class
