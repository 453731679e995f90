''' <summary>
''' Main window that connects to a Firebird database on load, lists members in a grid and lets the
''' user search them by first or last name. The search picks the first matching row and stores its
''' ID in the shared KONEKCIJA state (izm_id and ID). The delete, new-credit and details actions
''' then read that shared state. Other menu items open the entry, edit and credit forms, trigger the
''' module's automatic collection routines, or print a plain-text page of the loaded tables.
''' </summary>
Public Class Form1
	Dim myForm As Unos_clanova

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		KONEKCIJA.spoji()
		' If the connection fails, the handler returns before any data is loaded, so the grid
		' stays empty.
		If KONEKCIJA.status = True Then

			toolStripStatusLabel1.Text = "Status:Spojen na bazu!"
		Else
			toolStripStatusLabel1.Text = "Status:Greska pri spajanju na bazu"
			Exit Sub
		End If

		KONEKCIJA.uzmi_podatke()
		dataGrid.DataSource = KONEKCIJA.data

	End Sub
	Sub Pretraga_txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

		Try
			If KONEKCIJA.data.Rows.Count <> 0 Then

				Dim DV As New DataView(KONEKCIJA.data)
				With DV
					' Prefix match on either name column. Apostrophes are doubled, so typing O'Br
					' gives IME like 'O''Br*'.
					.RowFilter = _
					"IME like '" & pretraga_txt.Text.Replace("'", "''") & "*' OR " & _
					"PREZIME like '" & pretraga_txt.Text.Replace("'", "''") & "*'"
				End With
				' With no match, Item(0) throws before the grid is rebound. The outer Catch hides
				' this, so the grid and text boxes keep their previous contents.
				Dim DR As DataRowView = DV.Item(0)
				dataGrid.DataSource = DV

				txtID.Text = DR(0)
				txtIme.Text = DR(1)
				txtPrezime.Text = DR(2)
				KONEKCIJA.izm_id = txtID.Text
				txtIme.SelectionLength = 0
				txtPrezime.SelectionLength = 0
				txtIme.Focus()
				txtPrezime.Focus()
				txtIme.HideSelection = False
				txtPrezime.HideSelection = False
				Me.pretraga_txt.Focus()

				Try
					' Matching ignores case through ToUpper. For example, search "an" in "Ivana"
					' gives index 3, so characters 3–4 are selected. HideSelection = False keeps
					' that highlight visible after focus goes back to the search box.
					Dim i As Integer = txtIme.Text.ToUpper().IndexOf(pretraga_txt.Text.ToUpper)
					If (i <> -1) Then
						txtIme.Select(i, pretraga_txt.Text.Length)
					End If
					i = txtPrezime.Text.ToUpper().IndexOf(pretraga_txt.Text.ToUpper)
					If (i <> -1) Then
						txtPrezime.Select(i, pretraga_txt.Text.Length)
					End If
				Catch
					MessageBox.Show(Err.Description)
				End Try
			End If
		Catch

		End Try
		' Runs even when the search failed, so ID takes whatever txtID currently shows.
		KONEKCIJA.ID = txtID.Text
	End Sub

	Sub Button1Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		' izm_id must be set before PRIKAZI, because PR_UL is read right after PRIKAZI returns.
		KONEKCIJA.izm_id = txtID.Text
		KONEKCIJA.PRIKAZI()
		label6.Text = KONEKCIJA.PR_UL

		KONEKCIJA.ULOG()
		DataGrid1.DataSource = KONEKCIJA.DATA_ULOG
		dataGrid2.DataSource = KONEKCIJA.DATA_KRED

	End Sub


	Sub IZLAZToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	Sub UnosNovogČlanaToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		myForm = New Unos_clanova
		myForm.Show()
	End Sub

	Sub Form1Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub

	Sub ToolStripButton1Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		KONEKCIJA.uzmi_podatke()

		dataGrid.DataSource = KONEKCIJA.data
	End Sub

	Sub AutomatskaNaplataToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		KONEKCIJA.AUTO_NAPLATA()
	End Sub

	Sub IspisToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim ispis As New System.Drawing.Printing.PrintDocument
		AddHandler ispis.PrintPage, AddressOf IspisPrintPage
		ispis.Print()
	End Sub

	Sub IspisPrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		' One line a row: the members, then the ULOG sum and the rows that PRIKAŽI PODATKE showed.
		Dim tekst As String = ""
		' Each row's fields are joined with two spaces. Everything is drawn as one string on a
		' single page from the top-left margin.
		For Each DR As DataRow In KONEKCIJA.data.Rows
			tekst &= String.Join("  ", DR.ItemArray) & vbCrLf
		Next
		tekst &= label5.Text & " " & label6.Text & vbCrLf
		For Each tablica As DataTable In New DataTable() {KONEKCIJA.DATA_ULOG, KONEKCIJA.DATA_KRED}
			For Each DR As DataRow In tablica.Rows
				tekst &= String.Join("  ", DR.ItemArray) & vbCrLf
			Next
		Next
		e.Graphics.DrawString(tekst, dataGrid.Font, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
	End Sub

	Sub BrisanjeČlanaToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim SQLin, SQLin2, SQLin3 As String
		Dim fbcbis As FirebirdSql.Data.FirebirdClient.FbCommand
		Dim fbcbis2 As FirebirdSql.Data.FirebirdClient.FbCommand
		Dim fbcbis3 As FirebirdSql.Data.FirebirdClient.FbCommand

		' The three deletes all use the same izm_id, which was set by the last search or button
		' press. Each command runs on its own, so if a later one throws, the earlier deletions
		' stay done.
		SQLin = "DELETE FROM OSNOVNI WHERE ID=@ID"
		fbcbis = New FirebirdSql.Data.FirebirdClient.FbCommand(SQLin, KONEKCIJA.CONNEC)
		fbcbis.Parameters.AddWithValue("@ID", KONEKCIJA.izm_id)
		fbcbis.ExecuteNonQuery()

		SQLin2 = "DELETE FROM IZNOSI WHERE ID=@ID"
		fbcbis2 = New FirebirdSql.Data.FirebirdClient.FbCommand(SQLin2, KONEKCIJA.CONNEC)
		fbcbis2.Parameters.AddWithValue("@ID", KONEKCIJA.izm_id)
		fbcbis2.ExecuteNonQuery()

		SQLin3 = "DELETE FROM UPLATA WHERE ID=@ID"
		fbcbis3 = New FirebirdSql.Data.FirebirdClient.FbCommand(SQLin3, KONEKCIJA.CONNEC)
		fbcbis3.Parameters.AddWithValue("@ID", KONEKCIJA.izm_id)
		fbcbis3.ExecuteNonQuery()
	End Sub

	Sub IzmjenaPodatakaToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Try
			Dim izmjena As New izmjena
			izmjena.Show()
		Catch ex As Exception
			' Any exception while creating or showing the edit form is reported as "no member
			' selected".
			MsgBox("Molimo odaberite člana za izmjenu podataka!")
		End Try
	End Sub

	Sub NoviKreditToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' The selected member's ID and names are copied into KONEKCIJA before PRIKAZI runs and the
		' credit form opens.
		KONEKCIJA.izm_id = txtID.Text
		KONEKCIJA.izm_ime = txtIme.Text
		KONEKCIJA.izm_prezime = txtPrezime.Text
		KONEKCIJA.PRIKAZI()
		Dim kredit As New kredit
		kredit.Show()
	End Sub

	Sub NAPLATAKREDITAToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim SQLkred1 As String = "SELECT * FROM NAP_KRED"

		Dim cmdUp_Kred As New FirebirdSql.Data.FirebirdClient.FbCommand(SQLkred1, KONEKCIJA.CONNEC)
		Dim da_Kred As New FirebirdSql.Data.FirebirdClient.FbDataAdapter(cmdUp_Kred)

		' The query is executed once here and again by Fill below. BR_RED_KRED gets the row count
		' of NAP_KRED before naplata_kredita is called.
		cmdUp_Kred.ExecuteNonQuery()

		Dim dtKred As New DataTable
		da_Kred.Fill(dtKred)

		KONEKCIJA.BR_RED_KRED = dtKred.Rows.Count

		KONEKCIJA.naplata_kredita()

	End Sub

End Class
