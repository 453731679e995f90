Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents DataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents btnLoadGrid As System.Windows.Forms.Button
    Friend WithEvents btnCheck As System.Windows.Forms.Button
    Friend WithEvents btnUnHighlightRow As System.Windows.Forms.Button
    Friend WithEvents lnkReadMe As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid = New System.Windows.Forms.DataGrid()
        Me.btnUnHighlightRow = New System.Windows.Forms.Button()
        Me.btnCheck = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblComments = New System.Windows.Forms.Label()
        Me.btnLoadGrid = New System.Windows.Forms.Button()
        Me.lnkReadMe = New System.Windows.Forms.LinkLabel()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid
        '
        Me.DataGrid.DataMember = ""
        Me.DataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid.Location = New System.Drawing.Point(8, 8)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.ReadOnly = True
        Me.DataGrid.Size = New System.Drawing.Size(744, 324)
        Me.DataGrid.TabIndex = 5
        '
        'btnUnHighlightRow
        '
        Me.btnUnHighlightRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUnHighlightRow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUnHighlightRow.Font = New System.Drawing.Font("Garamond", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnHighlightRow.Location = New System.Drawing.Point(242, 376)
        Me.btnUnHighlightRow.Name = "btnUnHighlightRow"
        Me.btnUnHighlightRow.Size = New System.Drawing.Size(144, 24)
        Me.btnUnHighlightRow.TabIndex = 1
        Me.btnUnHighlightRow.Text = "Un-Highlight Row"
        '
        'btnCheck
        '
        Me.btnCheck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCheck.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCheck.Font = New System.Drawing.Font("Garamond", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheck.Location = New System.Drawing.Point(32, 376)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(176, 24)
        Me.btnCheck.TabIndex = 0
        Me.btnCheck.Text = "Check Highlighted Row"
        '
        'btnClear
        '
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClear.Font = New System.Drawing.Font("Garamond", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(420, 376)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 24)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "Clear Grid"
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Font = New System.Drawing.Font("Garamond", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComments.ForeColor = System.Drawing.Color.Red
        Me.lblComments.Location = New System.Drawing.Point(268, 344)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(225, 18)
        Me.lblComments.TabIndex = 4
        Me.lblComments.Text = "Click on any cell to select a row"
        '
        'btnLoadGrid
        '
        Me.btnLoadGrid.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoadGrid.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLoadGrid.Font = New System.Drawing.Font("Garamond", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadGrid.Location = New System.Drawing.Point(574, 376)
        Me.btnLoadGrid.Name = "btnLoadGrid"
        Me.btnLoadGrid.Size = New System.Drawing.Size(160, 24)
        Me.btnLoadGrid.TabIndex = 3
        Me.btnLoadGrid.Text = "Load Grid with Data"
        '
        'lnkReadMe
        '
        Me.lnkReadMe.AutoSize = True
        Me.lnkReadMe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkReadMe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkReadMe.Location = New System.Drawing.Point(696, 344)
        Me.lnkReadMe.Name = "lnkReadMe"
        Me.lnkReadMe.Size = New System.Drawing.Size(48, 13)
        Me.lnkReadMe.TabIndex = 6
        Me.lnkReadMe.TabStop = True
        Me.lnkReadMe.Text = "ReadMe"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(760, 414)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lnkReadMe, Me.btnLoadGrid, Me.lblComments, Me.btnClear, Me.btnCheck, Me.btnUnHighlightRow, Me.DataGrid})
        Me.Font = New System.Drawing.Font("Garamond", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximumSize = New System.Drawing.Size(768, 448)
        Me.MinimumSize = New System.Drawing.Size(768, 448)
        Me.Name = "Form1"
        Me.Text = "Form 1"
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
