Imports System.IO

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' the application's entry point
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    <System.STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Control's read the txt file and fills a data table with the
    ' column headers and rows then finally, sets the datagrid's
    ' datasource to the completed filled datatable.
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ReadTextData()
        ' arraylist that will hold all the lines in the textfile
        Dim arrMyList As New ArrayList()

        ' arrays holding the split header line and data lines
        Dim arrData() As String
        Dim arrColumnHeader() As String

        Dim nCountcolumns As Integer
        Dim row As Integer
        Dim rows As Long
        Dim workColumn As DataColumn
        Dim workRow As DataRow
        Dim workTable As DataTable
        Dim strFileName As String
        Dim strMyString As String
        Dim strReplaceString As String

        ' The data file is looked up relative to the folder of the executable, not the working
        ' directory.
        strFileName = Application.StartupPath() & "\Data Files\CustomerData.txt"

        ' initialize the array rows to 0
        rows = 0
        strMyString = ""

        Try
            ' open a standard read stream on the file
            Dim fsTextFile As Stream = File.OpenRead(strFileName)
            ' With ASCII decoding, bytes above 127 are read as "?".
            Dim srTextData As New StreamReader(fsTextFile, System.Text.Encoding.ASCII)

            ' set the reader back to the beginning of the file
            srTextData.BaseStream.Seek(0, SeekOrigin.Begin)

            ' add each line from the file into the arraylist
            While srTextData.Peek > -1
                strMyString = srTextData.ReadLine()
                ' Replace double quote char in string
                strReplaceString = """"
                ' All double quotes are removed before splitting, so every comma counts as a
                ' separator, even one that was inside quotes.
                strMyString = Replace(strMyString, strReplaceString, "")
                arrMyList.Add(strMyString)
            End While

            ' get the total number of rows added (lines in the text file)
            rows = arrMyList.Count

            ' release the txt file resources
            srTextData.Close()
            fsTextFile.Close()

            ' create the data table 
            workTable = New DataTable("arrDataTable")

            ' divide the first line of arrMyList by comma separators. So, each
            ' comma separated value is stored in the arrColumnHeader array.
            arrColumnHeader = Split(arrMyList(0), ",")


            ' first loop tp add the column headers
            For nCountcolumns = 0 To UBound(arrColumnHeader)
                ' create column
                workColumn = New DataColumn(arrColumnHeader(nCountcolumns))
                ' automatically increments the value of column for each new
                ' row added
                workColumn.AutoIncrement = True
                ' set the type to the column
                workColumn.DataType = System.Type.GetType("System.String")
                ' add the column to the table
                workTable.Columns.Add(workColumn)
            Next

            row = 1
            nCountcolumns = 0

            ' decrement rows count because the first row contains
            ' the column headers, not data
            rows = rows - 1

            For row = 1 To rows
                ' create array from comma separators
                arrData = Split(arrMyList(row), ",")

                ' create a new row
                workRow = workTable.NewRow()

                ' second loop to fill the table with items (ie rows)
                For nCountcolumns = 0 To UBound(arrColumnHeader)
                    ' A line with fewer fields than the header throws IndexOutOfRangeException,
                    ' which aborts the whole load and leaves the grid's data source unchanged.
                    ' Extra fields are ignored.
                    workRow.Item(nCountcolumns) = arrData(nCountcolumns)
                Next

                ' add the row to the table
                workTable.Rows.Add(workRow)

            Next

            ' all done filling the table now, assign the data source 
            ' to the datagrid and forget about the world 
            DataGrid.DataSource = workTable

        Catch eIoExcept As IOException
            ' This also catches FileNotFoundException and DirectoryNotFoundException, which derive
            ' from IOException.
            MessageBox.Show(eIoExcept.Message, _
                            "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch eNotSupportExcept As NotSupportedException
            MessageBox.Show(eNotSupportExcept.Message, _
                            "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch eArgExcept As ArgumentException
            ' An empty file also ends here, because reading arrMyList(0) from an empty ArrayList
            ' throws ArgumentOutOfRangeException, which derives from ArgumentException.
            MessageBox.Show("File Name cannot be empty.", _
                            "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch eAccessFileExcept As UnauthorizedAccessException
            MessageBox.Show(eAccessFileExcept.Message, _
                            "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch eIndexOutOfRangeExcept As IndexOutOfRangeException
            MessageBox.Show("Data file format not supported.", _
                            "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch e As Exception
            MessageBox.Show(e.Message, _
                            "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub onFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ReadTextData()
        ' When the grid is filled, Load stays off until Clear is clicked.
        btnLoadGrid.Enabled = False
        ' A failed read leaves the grid unbound, and the buttons as Clear leaves them.
        If DataGrid.DataSource Is Nothing Then onClearClick(sender, e)

    End Sub 'onFormLoad

    ' Datagrid event handler to highlight a row and 
    ' un-highlight all rows when clicked on any cell
    Private Sub onDataGridMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid.MouseUp

        Dim myPoint As New Point(e.X, e.Y)
        Dim myHitTestInfo As DataGrid.HitTestInfo

        myHitTestInfo = DataGrid.HitTest(myPoint)

        ' Only clicks on a cell change the highlight. Header and empty-area clicks keep the grid's
        ' default behavior.
        If myHitTestInfo.Type = DataGrid.HitTestType.Cell Then
            ' The current cell is set before selecting, so that CurrentRowIndex, which the Check
            ' and Un-Highlight buttons read, is the highlighted row.
            DataGrid.CurrentCell = New DataGridCell( _
                myHitTestInfo.Row, myHitTestInfo.Column)

            DataGrid.Select(myHitTestInfo.Row)

        End If
    End Sub 'onDataGridMouseUp

    Private Sub onClearClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        ' unbind the datagrid bound to data source
        DataGrid.DataSource = Nothing
        ' While the grid is unbound there is no current row, so the row buttons stay off until the
        ' next load.
        btnCheck.Enabled = False
        btnUnHighlightRow.Enabled = False
        btnClear.Enabled = False
        btnLoadGrid.Enabled = True
    End Sub 'onClearClick

    Private Sub onLoadGridClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoadGrid.Click
        ReadTextData()
        ' A failed read leaves the grid unbound, and the buttons as Clear left them.
        If DataGrid.DataSource Is Nothing Then Exit Sub
        btnCheck.Enabled = True
        btnUnHighlightRow.Enabled = True
        btnClear.Enabled = True
        btnLoadGrid.Enabled = False
        ' After a reload, the current row is highlighted so the Check button has a row to report.
        DataGrid.Select(DataGrid.CurrentRowIndex)
    End Sub 'onLoadGridClick

    Private Sub onCheckClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheck.Click
        ' check if there is no selected row in the datagrid
        Dim bSelected As Boolean = True
        ' Only the current row is tested, so a highlighted row that is not current is reported as
        ' none.
        If DataGrid.IsSelected(DataGrid.CurrentRowIndex) = bSelected Then
            ' "+" binds tighter than "&", so the zero-based index becomes one-based before it is
            ' joined to the text.
            MessageBox.Show("Row number " & DataGrid.CurrentRowIndex + 1 _
                            & " is highlighted.", "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("No row highlighted.", "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If 'DataGrid.IsSelected

    End Sub 'onCheckClick

    Private Sub onUnHiglightClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnHighlightRow.Click
        ' check if there is no selected row in the datagrid
        If DataGrid.IsSelected(DataGrid.CurrentRowIndex) = False Then
            MessageBox.Show("No row highlighted.", "Jordan Sample", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            DataGrid.UnSelect(DataGrid.CurrentRowIndex)
        End If

    End Sub 'onUnHiglightClick

    Private Sub onlnkReadMeClick(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReadMe.LinkClicked
        'Start the readme HTML file. 
        Dim strPath As String = Application.StartupPath
        ' InStr is 1-based and Left keeps that many characters, so the path is cut just after the
        ' backslash before "bin": "X:\Demo\bin\Debug" gives 8 and "X:\Demo\". Without "\bin" InStr
        ' returns 0 and only "Readme.htm" remains.
        strPath = Strings.Left(strPath, InStr(strPath, "\bin")) + "Readme.htm"
        lnkReadMe.LinkVisited = True
        lnkReadMe.VisitedLinkColor = Color.Red
        System.Diagnostics.Process.Start(strPath)
    End Sub
End Class
