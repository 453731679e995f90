Imports FirebirdSql.Data.FirebirdClient

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ProbaTests

    Private Const Baza As String = "User=SYSDBA;Password=masterkey;Database=D:\gardalix\baze\PROBA.gdb;DataSource=localhost"

    <Test>
    Public Sub StartShowsPopisAndButtonSaysIde()
        ' The table is reset to exactly two rows before the form is built, because the grid is
        ' filled on Show and the check expects those rows in that order.
        Using conn As New FbConnection(Baza)
            conn.Open()
            For Each sql As String In {"DELETE FROM POPIS", "INSERT INTO POPIS VALUES (1, 'prvi')", "INSERT INTO POPIS VALUES (2, 'drugi')"}
                Call New FbCommand(sql, conn).ExecuteNonQuery()
            Next
        End Using
        Using form As New proba.MainForm
            form.Show()
            ' Part reads the form's private dataGrid1 field by its designer name.
            Dim table As DataTable = CType(Part(Of DataGrid)(form, "dataGrid1").DataSource, DataTable)
            Assert.That(table.Rows.Cast(Of DataRow).Select(Function(r) r("NAZIV")), [Is].EqualTo({"prvi", "drugi"}))

            ' Answer closes the box button1 opens, and the list holds exactly one text, Ide.
            Assert.That(Answer(Sub() Part(Of Button)(form, "button1").PerformClick()), [Is].EqualTo({"Ide"}))
        End Using
    End Sub

End Class
