''' <summary>
''' Edits one member. The member's ID is taken from KONEKCIJA.izm_id once, as the form is built, and
''' the constructor calls izmjeni and then fills the boxes from the first row of KONEKCIJA.data_izm
''' (personal columns) and of data_izm1 (amounts). The click override sends two parameterized
''' UPDATEs over KONEKCIJA.CONNEC, OSNOVNI first and then IZNOSI, both matched on that stored ID, so
''' a later change to izm_id cannot redirect the save. Box texts go in as strings, and the tests
''' read the amounts back as numbers. The form closes only after both commands return.
''' </summary>
Public Class izmjena
	Dim clan_id As String = KONEKCIJA.izm_id

	''' <summary>
	''' Loads the member izm_id; with none chosen this throws, and Form1 says so.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		KONEKCIJA.izmjeni()
		Dim DR As DataRow = KONEKCIJA.data_izm.Rows(0)
		txtIme.Text = DR("IME").ToString()
		txtPrezime.Text = DR("PREZIME").ToString()
		txtAdresa.Text = DR("ADRESA").ToString()
		txtTel.Text = DR("TELEFON").ToString()
		txtGr.Text = DR("OBRACUNSKA").ToString()
		DR = KONEKCIJA.data_izm1.Rows(0)
		txtIznUp.Text = DR("IZNOS_UPLATE").ToString()
		txtSumUp.Text = DR("SUMA_UPLATE").ToString()
		txtIznKr.Text = DR("IZNOS_RATE").ToString()
		txtSumKr.Text = DR("SUMA_KREDITA").ToString()
	End Sub

	Overrides Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim SQLup As String = "UPDATE OSNOVNI SET IME=@IME,PREZIME=@PREZIME,ADRESA=@ADRESA,TELEFON=@TELEFON," & _
		                      "OBRACUNSKA=@OBRACUNSKA WHERE ID=@ID"
		Dim fbcup As New FirebirdSql.Data.FirebirdClient.FbCommand(SQLup, KONEKCIJA.CONNEC)
		fbcup.Parameters.AddWithValue("@IME", txtIme.Text)
		fbcup.Parameters.AddWithValue("@PREZIME", txtPrezime.Text)
		fbcup.Parameters.AddWithValue("@ADRESA", txtAdresa.Text)
		fbcup.Parameters.AddWithValue("@TELEFON", txtTel.Text)
		fbcup.Parameters.AddWithValue("@OBRACUNSKA", txtGr.Text)
		fbcup.Parameters.AddWithValue("@ID", clan_id)
		fbcup.ExecuteNonQuery()

		SQLup = "UPDATE IZNOSI SET IZNOS_UPLATE=@IZNOS_UPLATE,SUMA_UPLATE=@SUMA_UPLATE,IZNOS_RATE=@IZNOS_RATE," & _
		        "SUMA_KREDITA=@SUMA_KREDITA WHERE ID=@ID"
		fbcup = New FirebirdSql.Data.FirebirdClient.FbCommand(SQLup, KONEKCIJA.CONNEC)
		fbcup.Parameters.AddWithValue("@IZNOS_UPLATE", txtIznUp.Text)
		fbcup.Parameters.AddWithValue("@SUMA_UPLATE", txtSumUp.Text)
		fbcup.Parameters.AddWithValue("@IZNOS_RATE", txtIznKr.Text)
		fbcup.Parameters.AddWithValue("@SUMA_KREDITA", txtSumKr.Text)
		fbcup.Parameters.AddWithValue("@ID", clan_id)
		fbcup.ExecuteNonQuery()
		Me.Close()
	End Sub

End Class
