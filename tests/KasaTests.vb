Imports FirebirdSql.Data.FirebirdClient
Imports KASA_UZAJAMNE_POMOCI

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class KasaTests

    ''' <summary>
    ''' Each helper below opens its own short-lived connection from this string, apart from
    ''' KONEKCIJA.CONNEC, which the forms use.
    ''' </summary>
    Private Const Baza As String = "User=SYSDBA;Password=masterkey;Database=D:\programing\KUP.gdb;DataSource=localhost;Charset=ISO8859_2"
    Private form As Form1

    Private Shared Sub Sql(ParamArray statements As String())
        Using conn As New FbConnection(Baza)
            conn.Open()
            For Each statement As String In statements
                ' Call lets a method on a New expression stand as a statement, and the statements
                ' run in the order given on one connection.
                Call New FbCommand(statement, conn).ExecuteNonQuery()
            Next
        End Using
    End Sub

    Private Shared Function Rows(query As String) As Object()()
        Dim table As New DataTable
        Using conn As New FbConnection(Baza)
            Call New FbDataAdapter(query, conn).Fill(table)
        End Using
        ' Each row becomes its ItemArray, so assertions compare whole rows column by column in
        ' table order.
        Return table.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray).ToArray()
    End Function

    ''' <summary>
    ''' No ID is given, so the two generated IDs pair up as long as both tables gain one row per
    ''' call: after NewStart Ivan is 1 and Ana 2, and the next Clan gets 3.
    ''' </summary>
    Private Shared Sub Clan(ime As String, prezime As String, iznos As Integer, suma As Integer)
        Using conn As New FbConnection(Baza)
            conn.Open()
            Dim osnovni As New FbCommand("INSERT INTO OSNOVNI (IME,PREZIME,ADRESA,TELEFON,OBRACUNSKA) VALUES (@IME,@PREZIME,'Ilica 1','01','A')", conn)
            osnovni.Parameters.AddWithValue("@IME", ime)
            osnovni.Parameters.AddWithValue("@PREZIME", prezime)
            osnovni.ExecuteNonQuery()
            Dim iznosi As New FbCommand("INSERT INTO IZNOSI (IZNOS_UPLATE,SUMA_UPLATE,IZNOS_RATE,SUMA_KREDITA) VALUES (@IZNOS,@SUMA,0,0)", conn)
            iznosi.Parameters.AddWithValue("@IZNOS", iznos)
            iznosi.Parameters.AddWithValue("@SUMA", suma)
            iznosi.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Empty tables, IDs from 1 again, and the module as a new start leaves it.</summary>
    <SetUp>
    Public Sub NewStart()
        ' The deletes come before the restarts, and restarting at 0 makes the next generated value
        ' 1, which the ID = 2, ID = 3 and RB expectations depend on.
        Sql("DELETE FROM OSNOVNI", "DELETE FROM IZNOSI", "DELETE FROM UPLATA", "DELETE FROM KREDITI", "DELETE FROM NAP_KRED",
            "ALTER TABLE OSNOVNI ALTER COLUMN ID RESTART WITH 0", "ALTER TABLE IZNOSI ALTER COLUMN ID RESTART WITH 0",
            "ALTER TABLE NAP_KRED ALTER COLUMN RB RESTART WITH 0")
        ' KONEKCIJA's members are reached without an instance, so their values outlive a disposed
        ' form; izm_id set to Nothing is the no-member state ChangeSavesOrAsksForAMember checks.
        KONEKCIJA.izm_id = Nothing
        KONEKCIJA.ID = "0"
        Clan("Ivan", "Horvat", 20, 100)
        Clan("Ana", "Kovačić", 30, 200)
        form = New Form1
        ' Showing the form here runs its start-up connect and member list before every test.
        form.Show()
    End Sub

    <TearDown>
    Public Sub CloseForms()
        ' ToList takes a snapshot because disposing a form removes it from OpenForms; this also
        ' closes any entry, change or loan form a test left open.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    Private Sub Menu(name As String)
        Part(Of ToolStripItem)(form, name).PerformClick()
    End Sub

    Private Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    Private Sub Search(text As String)
        ' Setting the text is enough, because the search runs on the change itself with no button
        ' pressed.
        form.pretraga_txt.Text = text
    End Sub

    <Test>
    Public Sub StartConnectsAndListsMembers()
        Assert.That(Part(Of ToolStripStatusLabel)(form, "toolStripStatusLabel1").Text, [Is].EqualTo("Status:Spojen na bazu!"))
        Dim table As DataTable = CType(form.dataGrid.DataSource, DataTable)
        Assert.That(table.Rows.Cast(Of DataRow).Select(Function(r) r("PREZIME")), [Is].EqualTo({"Horvat", "Kovačić"}))
    End Sub

    <Test>
    Public Sub SearchFiltersFillsAndHighlights()
        Search("kov")
        ' Lower-case kov matches Kovačić, so matching ignores case; the boxes take the match, and
        ' the selected part of the surname keeps the data's case, Kov.
        Assert.That(CType(form.dataGrid.DataSource, DataView).Count, [Is].EqualTo(1))
        Assert.That({form.txtID.Text, form.txtIme.Text, form.txtPrezime.Text}, [Is].EqualTo({"2", "Ana", "Kovačić"}))
        Assert.That(form.txtPrezime.SelectedText, [Is].EqualTo("Kov"))

        Search("Nitko")
        Assert.That({form.txtID.Text, form.txtIme.Text, form.txtPrezime.Text}, [Is].EqualTo({"2", "Ana", "Kovačić"}))
    End Sub

    <Test>
    Public Sub ShowDataGivesUlogAndTheMembersRows()
        ' Both members get a payment but only Ivan gets a loan, so the checks expect his rows
        ' only: label6 shows his SUMA_UPLATE of 100, one payment of 20 and a loan sum of 450.
        Sql("INSERT INTO UPLATA VALUES (1, '1.12.2026', 20)", "INSERT INTO UPLATA VALUES (2, '1.12.2026', 30)",
            "INSERT INTO KREDITI VALUES (1, 50, 450)")
        Search("Ivan")
        form.Button1.PerformClick()
        Assert.That(Part(Of Label)(form, "label6").Text, [Is].EqualTo("100"))
        Assert.That(CType(form.DataGrid1.DataSource, DataTable).Rows(0)("IZNOS"), [Is].EqualTo(20))
        Assert.That(CType(form.DataGrid1.DataSource, DataTable).Rows.Count, [Is].EqualTo(1))
        Assert.That(CType(form.dataGrid2.DataSource, DataTable).Rows(0)("SUMA_KREDITA"), [Is].EqualTo(450))
    End Sub

    <Test>
    Public Sub RefreshReloadsAndExitCloses()
        Clan("Marko", "Babić", 10, 0)
        Part(Of ToolStripButton)(form, "toolStripButton1").PerformClick()
        ' Marko was added without the form's knowledge, so he appears only after the refresh
        ' button, making three rows.
        Assert.That(CType(form.dataGrid.DataSource, DataTable).Rows.Count, [Is].EqualTo(3))

        Menu("iZLAZToolStripMenuItem")
        Assert.That(form.IsDisposed, [Is].True)
    End Sub

    <Test>
    Public Sub NewMemberGoesToEachColumn()
        Menu("unosNovogČlanaToolStripMenuItem")
        Dim unos As Unos_clanova = Opened(Of Unos_clanova)()
        unos.txtIme.Text = "Marko"
        unos.txtPrezime.Text = "Babić"
        unos.txtAdresa.Text = "Trg 2"
        unos.txtTel.Text = "098"
        unos.txtGr.Text = "B"
        unos.txtIznUp.Text = "15"
        unos.txtSumUp.Text = "60"
        unos.txtIznKr.Text = "25"
        unos.txtSumKr.Text = "500"
        unos.Button1.PerformClick()
        ' Marko takes ID 3 after Ivan and Ana, and each box lands in its own column, in order.
        Assert.That(Rows("SELECT * FROM OSNOVNI WHERE ID = 3").Single(), [Is].EqualTo({3, "Marko", "Babić", "Trg 2", "098", "B"}))
        Assert.That(Rows("SELECT * FROM IZNOSI WHERE ID = 3").Single(), [Is].EqualTo({3, 15, 60, 25, 500}))
    End Sub

    <Test>
    Public Sub ChangeSavesOrAsksForAMember()
        ' With izm_id still Nothing, the menu only asks for a member, in one message.
        Assert.That(Answer(Sub() Menu("izmjenaPodatakaToolStripMenuItem")), [Is].EqualTo({"Molimo odaberite člana za izmjenu podataka!"}))

        Search("Ana")
        Menu("izmjenaPodatakaToolStripMenuItem")
        Dim izm As izmjena = Opened(Of izmjena)()
        Assert.That({izm.txtPrezime.Text, izm.txtSumUp.Text}, [Is].EqualTo({"Kovačić", "200"}))
        izm.txtAdresa.Text = "Nova 3"
        izm.txtSumUp.Text = "250"
        izm.Button1.PerformClick()
        Assert.That(Rows("SELECT ADRESA FROM OSNOVNI WHERE ID = 2").Single(), [Is].EqualTo({"Nova 3"}))
        ' Only the edited sum changes in IZNOSI, while IZNOS_UPLATE 30 and the two zero loan
        ' columns stay as Ana had them.
        Assert.That(Rows("SELECT * FROM IZNOSI WHERE ID = 2").Single(), [Is].EqualTo({2, 30, 250, 0, 0}))
    End Sub

    <Test>
    Public Sub DeleteRemovesTheMembersRows()
        Sql("INSERT INTO UPLATA VALUES (1, '1.12.2026', 20)", "INSERT INTO UPLATA VALUES (2, '1.12.2026', 30)")
        Search("Ivan")
        Menu("brisanjeČlanaToolStripMenuItem")
        ' Only Ivan's rows are removed, from all three tables, and Ana's ID 2 remains in each.
        Assert.That(Rows("SELECT ID FROM OSNOVNI"), [Is].EqualTo({New Object() {2}}))
        Assert.That(Rows("SELECT ID FROM IZNOSI"), [Is].EqualTo({New Object() {2}}))
        Assert.That(Rows("SELECT ID FROM UPLATA"), [Is].EqualTo({New Object() {2}}))
    End Sub

    <Test>
    Public Sub AutomaticChargeBooksEachMember()
        Assert.That(Answer(Sub() Menu("automatskaNaplataToolStripMenuItem")), [Is].Empty)
        ' Each SUMA_UPLATE grows by its IZNOS_UPLATE, 100 + 20 = 120 and 200 + 30 = 230, and each
        ' member gets one UPLATA row dated today for that amount.
        Assert.That(Rows("SELECT SUMA_UPLATE FROM IZNOSI ORDER BY ID"), [Is].EqualTo({New Object() {120}, New Object() {230}}))
        Assert.That(Rows("SELECT ID, DATUM, IZNOS FROM UPLATA ORDER BY ID"),
                    [Is].EqualTo({New Object() {1, Today, 20}, New Object() {2, Today, 30}}))

        ' After a member is deleted, the members above the gap are still charged.
        Clan("Marko", "Babić", 10, 0)
        Sql("DELETE FROM OSNOVNI WHERE ID = 1", "DELETE FROM IZNOSI WHERE ID = 1")
        Part(Of ToolStripButton)(form, "toolStripButton1").PerformClick()
        Menu("automatskaNaplataToolStripMenuItem")
        ' With Ivan gone, Ana goes from 230 to 260, and Marko, ID 3, goes from 0 to 10.
        Assert.That(Rows("SELECT SUMA_UPLATE FROM IZNOSI ORDER BY ID"), [Is].EqualTo({New Object() {260}, New Object() {10}}))

        ' The run ends when the last member has no IZNOSI row.
        Sql("DELETE FROM IZNOSI WHERE ID = 3")
        Assert.That(Answer(Sub() Menu("automatskaNaplataToolStripMenuItem")), [Is].Empty)
    End Sub

    <Test>
    Public Sub NewLoanWorksOutItsInstalments()
        Search("Ivan")
        Menu("noviKreditToolStripMenuItem")
        Dim kred As kredit = Opened(Of kredit)()
        Assert.That({kred.lblClan.Text, kred.lblUlog.Text}, [Is].EqualTo({"Ivan Horvat", "100"}))
        kred.txtIznos.Text = "1000"
        kred.txtBrRata.Text = "3"
        kred.Button1.PerformClick()
        ' The stored row holds kredit's split of 1000 over 3 instalments, with index 1 and status
        ' OTVOREN.
        Assert.That(Rows("SELECT * FROM NAP_KRED").Single(), [Is].EqualTo({1, 1, 333, 334, 1, 1000, "OTVOREN", 3}))
    End Sub

    <Test>
    Public Sub LoanChargeLowersClosesAndSkips()
        ' Member 2 has an open loan of 667 at 333 an instalment; member 1 has a closed loan and an
        ' open one with only 40 left at 50 an instalment.
        Sql("INSERT INTO NAP_KRED (ID,IZNOS_RATE,IZNOS_ZADNJE,INDEX_RATE,IZNOS,STATUS,BR_RATE) VALUES (2,333,334,1,667,'OTVOREN',3)",
            "INSERT INTO NAP_KRED (ID,IZNOS_RATE,IZNOS_ZADNJE,INDEX_RATE,IZNOS,STATUS,BR_RATE) VALUES (1,100,100,1,0,'ZATVOREN',2)",
            "INSERT INTO NAP_KRED (ID,IZNOS_RATE,IZNOS_ZADNJE,INDEX_RATE,IZNOS,STATUS,BR_RATE) VALUES (1,50,40,1,40,'OTVOREN',5)")
        Answer(Sub() Menu("nAPLATAKREDITAToolStripMenuItem"))
        ' The first loan drops by one instalment, 667 - 333 = 334; on the third, only the 40 left
        ' is taken and that loan closes at 0; the closed loan is untouched.
        Assert.That(Rows("SELECT RB, IZNOS, STATUS FROM NAP_KRED ORDER BY RB"),
                    [Is].EqualTo({New Object() {1, 334, "OTVOREN"}, New Object() {2, 0, "ZATVOREN"}, New Object() {3, 0, "ZATVOREN"}}))
        ' KREDITI gets one row per charged member, holding the amount paid and the amount
        ' remaining: 40 and 0 for member 1, 333 and 334 for member 2.
        Assert.That(Rows("SELECT * FROM KREDITI ORDER BY ID"), [Is].EqualTo({New Object() {1, 40, 0}, New Object() {2, 333, 334}}))
    End Sub

    <Test>
    Public Sub PrintPutsTheWindowsDataOnPaper()
        Sql("INSERT INTO UPLATA VALUES (1, '1.12.2026', 20)", "INSERT INTO KREDITI VALUES (1, 50, 450)")
        Search("Ivan")
        form.Button1.PerformClick()
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim start As Date = Date.Now.AddSeconds(-1)
        Menu("ispisToolStripMenuItem")

        ' cups-pdf writes the page into ~/PDF a little later.
        Dim pdf As String = Nothing
        ' Polls every half second, for up to 30 seconds, for a PDF written after start; start is
        ' set a second early to allow for coarse file times.
        For i As Integer = 1 To 60
            Threading.Thread.Sleep(500)
            If Directory.Exists(folder) Then pdf = Directory.GetFiles(folder, "*.pdf").FirstOrDefault(Function(f) File.GetLastWriteTime(f) > start)
            If pdf IsNot Nothing Then Exit For
        Next
        Threading.Thread.Sleep(1000)
        Dim pdftotext As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text As String = pdftotext.StandardOutput.ReadToEnd()
        ' The page must carry both members from the list, Ivan's ULOG, and his payment and loan
        ' amounts.
        Assert.That(text, Does.Contain("Horvat").And.Contain("Kovačić").And.Contain("ULOG: 100"))
        Assert.That(text, Does.Contain("20").And.Contain("450"))
    End Sub

End Class
