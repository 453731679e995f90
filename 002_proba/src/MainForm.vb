' On load, the form reads all rows of the popis table from a Firebird database into a DataSet and
' binds them to the grid; the button only shows a message box.
Imports FirebirdSql.Data.FirebirdClient
Public Class MainForm

    Public Sub New()
        InitializeComponent()
    End Sub

    ' This method is called whenever the button is clicked.
    Public Sub Button1Click(sender As Object, e As EventArgs)    
	
		MsgBox("Ide", MsgBoxStyle.Exclamation)
     End Sub
     
	Public Sub MainFormLoad(sender As Object, e As EventArgs)
		' Make a new connection.
        Dim connectionString As String = _
         "User=SYSDBA;Password=masterkey;" & _
         "Database=D:\gardalix\baze\PROBA.gdb;" & _
         "DataSource=localhost;Port=3050;Dialect=3;" & _
         "Charset=NONE;Role=;Connection lifetime=15;" & _
         "Pooling=true;MinPoolSize=0;MaxPoolSize=50;" & _
         "Packet Size=8192;ServerType=0;"
        Dim conn As FbConnection = New FbConnection(connectionString)
 
        'Open the connection
		Try
			conn.Open()
		Catch
			' If opening fails, the handler shows an error and returns, so the grid stays unbound.
			MsgBox("greska pri spajanju sa bazom", MsgBoxStyle.Critical)
			Exit Sub
		End Try        
		
		' Dohvacanje podataka
        Dim ds As DataSet
        Dim da As FbDataAdapter
        Dim cmd As FbCommand
        Dim sqlComm As String

        sqlComm = "SELECT * FROM popis"

        cmd = New FbCommand(sqlComm, conn)
        da = New FbDataAdapter(cmd)

        ds = New DataSet

        ' The DataSet holds the rows apart from the database, so the connection can close before
        ' the grid binds.
        da.Fill(ds, "popis")
        conn.Close()
        ' Tables(0) is the popis table filled above, the only table in this DataSet.
        dataGrid1.DataSource = ds.Tables(0)
    End Sub
End Class
