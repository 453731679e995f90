Imports System.Reflection
Imports HighlightingRowInDataGrid

''' <summary>
''' Windows Forms wants its UI thread in a single-threaded apartment, so NUnit runs each test on
''' one.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class HighlightingTests

    ' Form1 reads its file beside the running program, which under the test runner is the runner.
    Private ReadOnly folder As String = Path.Combine(Application.StartupPath, "Data Files")
    ''' <summary>
    ''' SetUp writes this copy before each test and TearDown removes the whole folder, so a test
    ''' that deletes or rewrites the file leaves the next test unaffected.
    ''' </summary>
    Private ReadOnly dataFile As String = Path.Combine(folder, "CustomerData.txt")
    Private form As Form1

    <SetUp>
    Public Sub CopyShippedFile()
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(TestContext.CurrentContext.TestDirectory, "Data Files", "CustomerData.txt"), dataFile, True)
        ' The form is built here but not shown, and the file is read on Show, which is why
        ' BadOrMissingFileIsReported can still delete it after this line.
        form = New Form1
    End Sub

    <TearDown>
    Public Sub CloseForm()
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub

    Private ReadOnly Property Grid As DataGrid
        Get
            Return form.DataGrid
        End Get
    End Property

    Private Function Check() As List(Of String)
        ' Returns the texts of the message boxes btnCheck shows, which Answer has already closed.
        Return Answer(Sub() form.btnCheck.PerformClick())
    End Function

    Private Sub ClickCell(row As Integer)
        Dim cell As Drawing.Rectangle = Grid.GetCellBounds(row, 1)
        ' DataGrid cells have no PerformClick, so the protected OnMouseUp is invoked by reflection
        ' with a left-button release 2 pixels inside the cell's top-left corner, which raises
        ' MouseUp for the form's handler.
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Grid,
            {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0)})
    End Sub

    <Test>
    Public Sub StartShowsTheFileWithLoadDisabled()
        form.Show()
        Dim table As DataTable = CType(Grid.DataSource, DataTable)
        Assert.That(table.Columns(0).ColumnName, [Is].EqualTo("CustomerID"))
        Assert.That(table.Rows.Count, [Is].EqualTo(4))
        Assert.That(table.Rows(2)("City"), [Is].EqualTo("London"))
        Assert.That(form.btnLoadGrid.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub ClickingACellHighlightsItsRow()
        form.Show()
        Assert.That(Check(), [Is].EqualTo({"No row highlighted."}))
        ClickCell(2)
        Assert.That(Grid.IsSelected(2), [Is].True)
        ' Rows are zero-based in the grid but counted from one in the message, so clicking index 2
        ' reports row number 3.
        Assert.That(Check(), [Is].EqualTo({"Row number 3 is highlighted."}))
    End Sub

    <Test>
    Public Sub UnHighlightTakesTheHighlightOff()
        form.Show()
        ClickCell(1)
        Assert.That(Answer(Sub() form.btnUnHighlightRow.PerformClick()), [Is].Empty)
        Assert.That(Grid.IsSelected(1), [Is].False)
        ' The first press removes the highlight without a message, and with nothing highlighted
        ' the second press reports it.
        Assert.That(Answer(Sub() form.btnUnHighlightRow.PerformClick()), [Is].EqualTo({"No row highlighted."}))
    End Sub

    <Test>
    Public Sub ClearThenLoadRefillsTheGrid()
        form.Show()
        form.btnClear.PerformClick()
        Assert.That(Grid.DataSource, [Is].Null)
        Assert.That({form.btnCheck.Enabled, form.btnUnHighlightRow.Enabled, form.btnClear.Enabled, form.btnLoadGrid.Enabled}, [Is].EqualTo({False, False, False, True}))

        form.btnLoadGrid.PerformClick()
        Assert.That(CType(Grid.DataSource, DataTable).Rows.Count, [Is].EqualTo(4))
        Assert.That({form.btnCheck.Enabled, form.btnUnHighlightRow.Enabled, form.btnClear.Enabled, form.btnLoadGrid.Enabled}, [Is].EqualTo({True, True, True, False}))
        ' A reload does more than rebind the table: it also highlights the current row.
        Assert.That(Grid.IsSelected(Grid.CurrentRowIndex), [Is].True)

        ' A load that fails leaves the grid unbound, and the buttons as Clear left them.
        form.btnClear.PerformClick()
        File.Delete(dataFile)
        Assert.That(Answer(Sub() form.btnLoadGrid.PerformClick()).Single(), Does.Contain("CustomerData.txt"))
        Assert.That({form.btnCheck.Enabled, form.btnUnHighlightRow.Enabled, form.btnClear.Enabled, form.btnLoadGrid.Enabled}, [Is].EqualTo({False, False, False, True}))
    End Sub

    <Test>
    Public Sub BadOrMissingFileIsReported()
        File.Delete(dataFile)
        ' A missing file is reported while Show runs, in exactly one message that names the file,
        ' and Load stays enabled.
        Assert.That(Answer(Sub() form.Show()).Single(), Does.Contain("CustomerData.txt"))
        Assert.That({form.btnCheck.Enabled, form.btnUnHighlightRow.Enabled, form.btnLoadGrid.Enabled}, [Is].EqualTo({False, False, True}))

        ' A header of three fields followed by a line of two is the malformed case, and a new form
        ' is needed because the first one has already been shown.
        File.WriteAllText(dataFile, "A,B,C" & vbLf & "1,2" & vbLf)
        Using other As New Form1
            Assert.That(Answer(Sub() other.Show()), [Is].EqualTo({"Data file format not supported."}))
            Assert.That(other.DataGrid.DataSource, [Is].Null)
        End Using
    End Sub

    <Test>
    Public Sub ReadMeLinkTurnsVisitedAndRed()
        form.Show()
        ' Mono cannot hand the page to a browser: Process.Start throws after the link is marked.
        Try
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.lnkReadMe,
                {New LinkLabelLinkClickedEventArgs(form.lnkReadMe.Links(0))})
        Catch ex As TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
        End Try
        ' The When filter swallows only a Win32Exception, so any other failure in the handler
        ' still fails the test before these checks.
        Assert.That(form.lnkReadMe.LinkVisited, [Is].True)
        Assert.That(form.lnkReadMe.VisitedLinkColor, [Is].EqualTo(Drawing.Color.Red))
    End Sub

End Class
