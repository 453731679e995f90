' Holds one shared Firebird connection plus module-level tables and strings that forms fill before
' calling these routines, and runs all database work for members, payments and credits. spoji must
' run first, because every other routine issues commands on CONNEC. uzmi_podatke loads the member
' list and sets BR_RED, which AUTO_NAPLATA then uses as its loop bound. izmjeni, upisi_kredit and
' PRIKAZI read the selected member from izm_id, while ULOG uses ID. The two collection routines
' walk IDs or RB numbers upward, skip numbers with no row, update balances and log each charge.
Imports FirebirdSql.Data.FirebirdClient
Module KONEKCIJA

    ''' <summary>
    ''' Shared by every routine below. It stays assigned but closed if opening fails in spoji.
    ''' </summary>
    Public CONNEC As FbConnection
    Public CONNSTR As String
    ''' <summary>
    ''' Holds every OSNOVNI row after uzmi_podatke.
    ''' </summary>
    Public data As DataTable = New DataTable
    ''' <summary>
    ''' Receives the OSNOVNI row for izm_id from izmjeni; data_izm1 below receives the matching
    ''' IZNOSI row.
    ''' </summary>
    Public data_izm As DataTable = New DataTable
    Public data_izm1 As DataTable = New DataTable
    ''' <summary>
    ''' Payment rows (UPLATA) and credit log rows (KREDITI) for ID, both filled by ULOG.
    ''' </summary>
    Public DATA_ULOG As New DataTable
    Public DATA_KRED As New DataTable
    Public dset As New DataSet
    ''' <summary>
    ''' Set to False when the connection cannot be opened, so callers can check it after spoji.
    ''' </summary>
    Public status As Boolean = True
    Public ID As String = "0"

    Public PRAZNA As New DataTable

    Public IME As String
    Public PREZIME As String
    Public ADRESA As String
    Public TEL As String
    Public txt_gr As String
    Public izn_up As String
    Public sum_up As String
    Public izn_kr As String
    Public sum_kr As String
    ''' <summary>
    ''' Highest OSNOVNI ID, set by uzmi_podatke. AUTO_NAPLATA loops up to it, and naplata_kredita
    ''' loops up to BR_RED_KRED.
    ''' </summary>
    Public BR_RED As Integer
    Public BR_RED_KRED As Integer
    Public iznos_kr As String
    Public rata_kr As String
    Public br_rata As String
    Public zad_rata As Integer
    Public izn_rata As Integer

    Public izm_id As String
    Public izm_ime As String
    Public izm_prezime As String

    Public PR_UL As String
    ''' <summary>
    ''' Set to the ID or RB currently being processed by the collection loops, so after an exception
    ''' it shows where processing stopped.
    ''' </summary>
    Public status_B As Integer

    Public Sub spoji()
        CONNSTR = "User=" & _
                "SYSDBA" & ";Password=" & _
        "masterkey" & ";Database=" & _
        "D:\programing\KUP.gdb" & ";DataSource=" & _
        "localhost" & ";Port=" & _
        "3050" & ";Dialect=" & _
        "3" & ";Charset=" & _
        "ISO8859_2" & ";Role=" & _
        "" & ";Connection lifetime=" & _
        "15" & ";Pooling=" & _
        "true" & ";MinPoolSize=" & _
        "0" & ";MaxPoolSize=" & _
        "50" & ";Packet Size=" & _
        "8192" & ";ServerType=" & _
        "0" & ";"


        ' Opening happens here, so a failure ends in the Catch below rather than in later calls.
        CONNEC = New FirebirdSql.Data.FirebirdClient.FbConnection(CONNSTR)

        Try

            CONNEC.Open()

        Catch

            MsgBox("greska pri spajanju sa bazom", MsgBoxStyle.Critical)
            status = False

        End Try

    End Sub

    Public Sub uzmi_podatke()

        Dim GET_DATA As String = "SELECT * FROM OSNOVNI"
        Dim POD As New FbCommand(GET_DATA, CONNEC)
        Dim DB As New FbDataAdapter(POD)

        data.Clear()
        DB.Fill(data)

        ' MAX(ID) gives the upper bound, not the row count. For example, IDs 1, 2 and 5 give 5, so
        ' later loops also visit 3 and 4 and skip them. An empty table gives 0, which makes
        ' AUTO_NAPLATA's loop run zero times.
        BR_RED = If(data.Rows.Count = 0, 0, data.Compute("MAX(ID)", ""))
    End Sub

    Public Sub izmjeni()

        Dim GET_DATAX As String = "SELECT * FROM OSNOVNI WHERE ID = @ID"

        Dim POD As New FbCommand(GET_DATAX, CONNEC)
        ' A Nothing izm_id is sent as an empty string, as in the other parameterised commands.
        POD.Parameters.AddWithValue("@ID", If(izm_id, ""))
        Dim DB As New FbDataAdapter(POD)

        data_izm.Clear()
        DB.Fill(data_izm)

        Dim GET_DATAY As String = "SELECT * FROM IZNOSI WHERE ID = @ID"

        Dim POD1 As New FbCommand(GET_DATAY, CONNEC)
        POD1.Parameters.AddWithValue("@ID", If(izm_id, ""))
        Dim DB1 As New FbDataAdapter(POD1)

        data_izm1.Clear()
        DB1.Fill(data_izm1)
    End Sub

    Public Sub ULOG()

        ' After Clear the table is empty, so the first branch refills it with the UPLATA rows for
        ' ID. DATA_KRED is handled the same way below.
        DATA_ULOG.Clear()


        If DATA_ULOG.Rows.Count = 0 Then

            Dim GET_DATA3 As String = "SELECT * FROM UPLATA WHERE ID = @ID"
            Dim POD3 As New FbCommand(GET_DATA3, CONNEC)
            POD3.Parameters.AddWithValue("@ID", If(ID, ""))
            Dim DB3 As New FbDataAdapter(POD3)


            DB3.Fill(DATA_ULOG)
        Else
            DATA_ULOG = PRAZNA
            Dim GET_DATA3 As String = "SELECT * FROM UPLATA WHERE ID = @ID"
            Dim POD3 As New FbCommand(GET_DATA3, CONNEC)
            POD3.Parameters.AddWithValue("@ID", If(ID, ""))
            Dim DB3 As New FbDataAdapter(POD3)
            DB3.Fill(DATA_ULOG)

        End If

        DATA_KRED.Clear()
        If DATA_KRED.Rows.Count = 0 Then

            Dim GET_DATA4 As String = "SELECT * FROM KREDITI WHERE ID = @ID"

            Dim POD4 As New FbCommand(GET_DATA4, CONNEC)
            POD4.Parameters.AddWithValue("@ID", If(ID, ""))
            Dim DB4 As New FbDataAdapter(POD4)
            DB4.Fill(DATA_KRED)
        Else
            DATA_KRED = PRAZNA
            Dim GET_DATA4 As String = "SELECT * FROM KREDITI WHERE ID = @ID"

            Dim POD4 As New FbCommand(GET_DATA4, CONNEC)
            POD4.Parameters.AddWithValue("@ID", If(ID, ""))
            Dim DB4 As New FbDataAdapter(POD4)
            DB4.Fill(DATA_KRED)

        End If


    End Sub

    Public Sub upisi_novog()

        ' The two inserts run as separate commands, and the rows carry no ID column in either
        ' insert. Unset Nothing fields are stored as empty strings.
        Dim ND As String = "INSERT INTO OSNOVNI (IME,PREZIME,ADRESA,TELEFON,OBRACUNSKA) VALUES(" & _
                             "@IME,@PREZIME,@ADRESA,@TELEFON,@OBRACUNSKA)"
        Dim podatak As New FbCommand(ND, CONNEC)
        podatak.Parameters.AddWithValue("@IME", If(IME, ""))
        podatak.Parameters.AddWithValue("@PREZIME", If(PREZIME, ""))
        podatak.Parameters.AddWithValue("@ADRESA", If(ADRESA, ""))
        podatak.Parameters.AddWithValue("@TELEFON", If(TEL, ""))
        podatak.Parameters.AddWithValue("@OBRACUNSKA", If(txt_gr, ""))
        podatak.ExecuteNonQuery()

        Dim NDX As String = "INSERT INTO IZNOSI(IZNOS_RATE,SUMA_KREDITA,IZNOS_UPLATE,SUMA_UPLATE) VALUES(" & _
                            "@IZNOS_RATE,@SUMA_KREDITA,@IZNOS_UPLATE,@SUMA_UPLATE)"
        Dim podatakx As New FbCommand(NDX, CONNEC)
        podatakx.Parameters.AddWithValue("@IZNOS_RATE", If(izn_kr, ""))
        podatakx.Parameters.AddWithValue("@SUMA_KREDITA", If(sum_kr, ""))
        podatakx.Parameters.AddWithValue("@IZNOS_UPLATE", If(izn_up, ""))
        podatakx.Parameters.AddWithValue("@SUMA_UPLATE", If(sum_up, ""))
        podatakx.ExecuteNonQuery()

    End Sub

    Public Sub AUTO_NAPLATA()


        Try


            Dim data_auto As New DataTable
            Dim iznos As Integer = 0
            Dim suma As Integer = 0
            Dim nova_suma As Integer = 0





            ' Member IDs 1 to BR_RED are visited, so uzmi_podatke must run first to set BR_RED
            ' to the highest OSNOVNI ID.
            For i As Integer = 1 To BR_RED
1:
                ' The GoTo below raises i by hand to skip IDs that have no IZNOSI row. This check
                ' then stops the loop once those skips pass BR_RED.
                If i > BR_RED Then Exit For
                Dim GET_DATA As String = "SELECT * FROM IZNOSI WHERE ID ='" & i & "'"
                Dim POD1 As New FbCommand(GET_DATA, CONNEC)
                Dim DB1 As New FbDataAdapter(POD1)
                POD1.ExecuteNonQuery()
                DB1.Fill(data_auto)
                If data_auto.Rows.Count = 0 Then
                    i = i + 1
                    GoTo 1
                End If
                Dim dv As New DataView(data_auto)
                Dim drv As DataRowView
                drv = dv.Item(0)

                ' Reads the columns by position. For example, with suma 500 and iznos 100,
                ' nova_suma becomes 600 and is written back as SUMA_UPLATE.
                suma = CInt(CStr(drv.Item(2)))
                iznos = CInt(CStr(drv.Item(1)))
                ' Cleared before the next Fill so the next ID's row ends up at index 0 again.
                data_auto.Clear()
                nova_suma = suma + iznos

                Dim ND As String = "UPDATE IZNOSI SET SUMA_UPLATE='" & nova_suma & "' WHERE ID='" & i & "'"
                Dim podatak As New FbCommand(ND, CONNEC)

                podatak.ExecuteNonQuery()

                ' The date is built as day.month.year without leading zeros.
                Dim DATUM As String = Day(Today) & "." & Today.Month & "." & Today.Year

                status_B = i

                ' Logs the amount just added, so every updated IZNOSI row gets one UPLATA row.
                ND = "INSERT INTO UPLATA (ID,DATUM,IZNOS) VALUES('" & i & "','" & DATUM & "','" & _
                       iznos & "')"
                podatak = New FbCommand(ND, CONNEC)
                podatak.ExecuteNonQuery()

            Next
            data_auto.Clear()
        Catch es As Exception
            MsgBox(es.Message)
        End Try
    End Sub

    Public Sub upisi_kredit()



        ' izn_rata and zad_rata are embedded as integers. Each new credit starts at INDEX_RATE 1
        ' with status OTVOREN.
        Dim novi_kredit As String = "INSERT INTO NAP_KRED (ID,IZNOS_RATE,IZNOS_ZADNJE,INDEX_RATE,BR_RATE,STATUS,IZNOS ) VALUES(" & _
                                    "@ID,'" & izn_rata & "','" & zad_rata & "','1'," & _
                                    "@BR_RATE,'OTVOREN',@IZNOS)"

        Dim upis_kredita As New FbCommand(novi_kredit, CONNEC)
        upis_kredita.Parameters.AddWithValue("@ID", If(izm_id, ""))
        upis_kredita.Parameters.AddWithValue("@BR_RATE", If(br_rata, ""))
        upis_kredita.Parameters.AddWithValue("@IZNOS", If(iznos_kr, ""))
        upis_kredita.ExecuteNonQuery()

    End Sub

    Public Sub PRIKAZI()

        Dim GET_DATA1 As String = "SELECT SUMA_UPLATE FROM IZNOSI WHERE ID = @ID"

        Dim POD As New FbCommand(GET_DATA1, CONNEC)
        POD.Parameters.AddWithValue("@ID", If(izm_id, ""))
        Dim DB As New FbDataAdapter(POD)
        POD.ExecuteNonQuery()
        Dim TBL As New DataTable
        DB.Fill(TBL)
        Dim DV As New DataView(TBL)
        Dim DRV As DataRowView
        ' Item(0) needs at least one IZNOSI row for izm_id. With none, this line throws.
        DRV = DV.Item(0)

        PR_UL = DRV.Item(0)

    End Sub

    Public Sub naplata_kredita()

        Dim DATA_NAP As New DataTable
        Dim iNAP_ZAD As Integer = 0
        Dim iIZNOS As Integer = 0
        Dim iNOVI_IZNOS As Integer = 0
        Dim dBR As Integer = 0

        For dBR = 1 To BR_RED_KRED
2:
            MsgBox("I=" & dBR)
            Dim sSTATUS As String = "OTVOREN"
            ' Reached when the skips below push dBR past BR_RED_KRED, and it ends the whole
            ' routine.
            If dBR > BR_RED_KRED Then Exit Sub
            Dim GET_DATA2 As String = "SELECT * FROM NAP_KRED WHERE RB =" & _
                                  "'" & dBR & "'"

            Dim POD1 As New FbCommand(GET_DATA2, CONNEC)
            Dim DB1 As New FbDataAdapter(POD1)
            POD1.ExecuteNonQuery()
            DB1.Fill(DATA_NAP)

            ' RB numbers with no NAP_KRED row are skipped by raising dBR by hand and jumping back.
            If DATA_NAP.Rows.Count = 0 Then
                dBR = dBR + 1
                GoTo 2
            End If

            Dim dv As New DataView(DATA_NAP)
            Dim drv As DataRowView
            drv = dv.Item(0)

            ' Column 5 is the amount left before this run and column 2 is the regular instalment.
            iNAP_ZAD = CInt(CStr(drv.Item(5)))
            iIZNOS = CInt(CStr(drv.Item(2)))
            Dim sID As String = CStr(drv.Item(1))

            MsgBox("1")
            ' Closed credits are skipped with no update and no log row.
            If CStr(drv.Item(6)) = "ZATVOREN" Then
                dBR = dBR + 1
                MsgBox("2")
                DATA_NAP.Clear()
                GoTo 2
            ElseIf CStr(drv.Item(5)) = CStr(drv.Item(3)) Then
                iIZNOS = CInt(CStr(drv.Item(3)))
                sSTATUS = "ZATVOREN"
                MsgBox("3")

            End If
            MsgBox("4")

            DATA_NAP.Clear()
            ' Example: remaining 300 and instalment 100 give 200, and the status stays OTVOREN.
            iNOVI_IZNOS = iNAP_ZAD - iIZNOS
            Dim ND As String = "UPDATE NAP_KRED SET IZNOS='" & iNOVI_IZNOS & _
                                "' WHERE RB='" & dBR & "'"

            ' The amount and the status are written by two separate UPDATEs on the same RB.
            Dim ND_2 As String = "UPDATE NAP_KRED SET STATUS='" & sSTATUS & _
                               "' WHERE RB='" & dBR & "'"
            Dim podatak As New FbCommand(ND, CONNEC)
            Dim podatak2 As New FbCommand(ND_2, CONNEC)
            podatak.ExecuteNonQuery()
            podatak2.ExecuteNonQuery()

            Dim DATUM As String = Day(Today) & "." & Today.Month & "." & Today.Year

            status_B = dBR

            ' The charged instalment and the new balance are stored in KREDITI under the member's ID.
            ND = "INSERT INTO KREDITI (ID,IZNOS_RATE,SUMA_KREDITA) VALUES('" & sID & "','" & _
                    iIZNOS & "','" & iNOVI_IZNOS & "')"
            podatak = New FbCommand(ND, CONNEC)
            podatak.ExecuteNonQuery()

        Next

    End Sub



End Module
