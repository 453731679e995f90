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
	Friend WithEvents dataGrid As System.Windows.Forms.DataGrid
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
	Friend WithEvents txtID As System.Windows.Forms.TextBox
	Friend WithEvents txtIme As System.Windows.Forms.TextBox
	Friend WithEvents txtPrezime As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents pretraga_txt As System.Windows.Forms.TextBox
	Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
	Friend WithEvents Button1 As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.dataGrid = New System.Windows.Forms.DataGrid
		Me.txtID = New System.Windows.Forms.TextBox
		Me.txtIme = New System.Windows.Forms.TextBox
		Me.txtPrezime = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.pretraga_txt = New System.Windows.Forms.TextBox
		Me.DataGrid1 = New System.Windows.Forms.DataGrid
		Me.Button1 = New System.Windows.Forms.Button
		Me.toolStrip1 = New System.Windows.Forms.ToolStrip
		Me.toolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
		Me.ispisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.iZLAZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.toolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton
		Me.unosNovogČlanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.izmjenaPodatakaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.brisanjeČlanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.toolStripDropDownButton4 = New System.Windows.Forms.ToolStripDropDownButton
		Me.prebijanjeDugaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.automatskaNaplataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.toolStripDropDownButton5 = New System.Windows.Forms.ToolStripDropDownButton
		Me.noviKreditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.toolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton
		Me.toolStripButton1 = New System.Windows.Forms.ToolStripButton
		Me.dataGrid2 = New System.Windows.Forms.DataGrid
		Me.label2 = New System.Windows.Forms.Label
		Me.label3 = New System.Windows.Forms.Label
		Me.label4 = New System.Windows.Forms.Label
		Me.label5 = New System.Windows.Forms.Label
		Me.statusStrip1 = New System.Windows.Forms.StatusStrip
		Me.toolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.label6 = New System.Windows.Forms.Label
		Me.nAPLATAKREDITAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		CType(Me.dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.toolStrip1.SuspendLayout()
		CType(Me.dataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.statusStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'dataGrid
		'
		Me.dataGrid.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
		Me.dataGrid.CaptionText = "Osobni podaci"
		Me.dataGrid.DataMember = ""
		Me.dataGrid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.dataGrid.Location = New System.Drawing.Point(328, 25)
		Me.dataGrid.Name = "dataGrid"
		Me.dataGrid.Size = New System.Drawing.Size(670, 216)
		Me.dataGrid.TabIndex = 22
		'
		'txtID
		'
		Me.txtID.Location = New System.Drawing.Point(178, 81)
		Me.txtID.Name = "txtID"
		Me.txtID.Size = New System.Drawing.Size(132, 20)
		Me.txtID.TabIndex = 26
		'
		'txtIme
		'
		Me.txtIme.Location = New System.Drawing.Point(178, 122)
		Me.txtIme.Name = "txtIme"
		Me.txtIme.Size = New System.Drawing.Size(132, 20)
		Me.txtIme.TabIndex = 27
		'
		'txtPrezime
		'
		Me.txtPrezime.Location = New System.Drawing.Point(178, 165)
		Me.txtPrezime.Name = "txtPrezime"
		Me.txtPrezime.Size = New System.Drawing.Size(132, 20)
		Me.txtPrezime.TabIndex = 28
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(0, 47)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(168, 24)
		Me.Label1.TabIndex = 30
		Me.Label1.Text = "Upišite ime/prezime za pretragu:"
		'
		'pretraga_txt
		'
		Me.pretraga_txt.Location = New System.Drawing.Point(178, 46)
		Me.pretraga_txt.Name = "pretraga_txt"
		Me.pretraga_txt.Size = New System.Drawing.Size(132, 20)
		Me.pretraga_txt.TabIndex = 31
		AddHandler Me.pretraga_txt.TextChanged, AddressOf Me.Pretraga_txtTextChanged
		'
		'DataGrid1
		'
		Me.DataGrid1.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
		Me.DataGrid1.CaptionText = "Podaci o ulogu u kasu"
		Me.DataGrid1.DataMember = ""
		Me.DataGrid1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.DataGrid1.Location = New System.Drawing.Point(12, 262)
		Me.DataGrid1.Name = "DataGrid1"
		Me.DataGrid1.Size = New System.Drawing.Size(477, 291)
		Me.DataGrid1.TabIndex = 32
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(178, 209)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(132, 32)
		Me.Button1.TabIndex = 33
		Me.Button1.Text = "PRIKAŽI PODATKE"
		AddHandler Me.Button1.Click, AddressOf Me.Button1Click
		'
		'toolStrip1
		'
		Me.toolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripDropDownButton1, Me.toolStripDropDownButton2, Me.toolStripDropDownButton4, Me.toolStripDropDownButton5, Me.toolStripDropDownButton3, Me.toolStripButton1})
		Me.toolStrip1.Location = New System.Drawing.Point(0, 0)
		Me.toolStrip1.Name = "toolStrip1"
		Me.toolStrip1.Size = New System.Drawing.Size(1008, 25)
		Me.toolStrip1.TabIndex = 34
		Me.toolStrip1.Text = "toolStrip1"
		'
		'toolStripDropDownButton1
		'
		Me.toolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ispisToolStripMenuItem, Me.iZLAZToolStripMenuItem})
		Me.toolStripDropDownButton1.Image = CType(resources.GetObject("toolStripDropDownButton1.Image"), System.Drawing.Image)
		Me.toolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripDropDownButton1.Name = "toolStripDropDownButton1"
		Me.toolStripDropDownButton1.Size = New System.Drawing.Size(52, 22)
		Me.toolStripDropDownButton1.Text = "&File"
		'
		'ispisToolStripMenuItem
		'
		Me.ispisToolStripMenuItem.Name = "ispisToolStripMenuItem"
		Me.ispisToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.ispisToolStripMenuItem.Text = "Is&pis"
		AddHandler Me.ispisToolStripMenuItem.Click, AddressOf Me.IspisToolStripMenuItemClick
		'
		'iZLAZToolStripMenuItem
		'
		Me.iZLAZToolStripMenuItem.Name = "iZLAZToolStripMenuItem"
		Me.iZLAZToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
		Me.iZLAZToolStripMenuItem.Text = "I&zlaz"
		AddHandler Me.iZLAZToolStripMenuItem.Click, AddressOf Me.IZLAZToolStripMenuItemClick
		'
		'toolStripDropDownButton2
		'
		Me.toolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.unosNovogČlanaToolStripMenuItem, Me.izmjenaPodatakaToolStripMenuItem, Me.brisanjeČlanaToolStripMenuItem})
		Me.toolStripDropDownButton2.Image = CType(resources.GetObject("toolStripDropDownButton2.Image"), System.Drawing.Image)
		Me.toolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripDropDownButton2.Name = "toolStripDropDownButton2"
		Me.toolStripDropDownButton2.Size = New System.Drawing.Size(74, 22)
		Me.toolStripDropDownButton2.Text = "Izmj&ena"
		'
		'unosNovogČlanaToolStripMenuItem
		'
		Me.unosNovogČlanaToolStripMenuItem.Name = "unosNovogČlanaToolStripMenuItem"
		Me.unosNovogČlanaToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
		Me.unosNovogČlanaToolStripMenuItem.Text = "Unos novog člana"
		AddHandler Me.unosNovogČlanaToolStripMenuItem.Click, AddressOf Me.UnosNovogČlanaToolStripMenuItemClick
		'
		'izmjenaPodatakaToolStripMenuItem
		'
		Me.izmjenaPodatakaToolStripMenuItem.Name = "izmjenaPodatakaToolStripMenuItem"
		Me.izmjenaPodatakaToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
		Me.izmjenaPodatakaToolStripMenuItem.Text = "Izmjena podataka"
		AddHandler Me.izmjenaPodatakaToolStripMenuItem.Click, AddressOf Me.IzmjenaPodatakaToolStripMenuItemClick
		'
		'brisanjeČlanaToolStripMenuItem
		'
		Me.brisanjeČlanaToolStripMenuItem.Name = "brisanjeČlanaToolStripMenuItem"
		Me.brisanjeČlanaToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
		Me.brisanjeČlanaToolStripMenuItem.Text = "Brisanje člana"
		AddHandler Me.brisanjeČlanaToolStripMenuItem.Click, AddressOf Me.BrisanjeČlanaToolStripMenuItemClick
		'
		'toolStripDropDownButton4
		'
		Me.toolStripDropDownButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prebijanjeDugaToolStripMenuItem, Me.automatskaNaplataToolStripMenuItem})
		Me.toolStripDropDownButton4.Image = CType(resources.GetObject("toolStripDropDownButton4.Image"), System.Drawing.Image)
		Me.toolStripDropDownButton4.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripDropDownButton4.Name = "toolStripDropDownButton4"
		Me.toolStripDropDownButton4.Size = New System.Drawing.Size(64, 22)
		Me.toolStripDropDownButton4.Text = "&Konto"
		'
		'prebijanjeDugaToolStripMenuItem
		'
		Me.prebijanjeDugaToolStripMenuItem.Name = "prebijanjeDugaToolStripMenuItem"
		Me.prebijanjeDugaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
		Me.prebijanjeDugaToolStripMenuItem.Text = "Prebijanje duga"
		'
		'automatskaNaplataToolStripMenuItem
		'
		Me.automatskaNaplataToolStripMenuItem.Name = "automatskaNaplataToolStripMenuItem"
		Me.automatskaNaplataToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
		Me.automatskaNaplataToolStripMenuItem.Text = "Automatska naplata"
		AddHandler Me.automatskaNaplataToolStripMenuItem.Click, AddressOf Me.AutomatskaNaplataToolStripMenuItemClick
		'
		'toolStripDropDownButton5
		'
		Me.toolStripDropDownButton5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.noviKreditToolStripMenuItem, Me.nAPLATAKREDITAToolStripMenuItem})
		Me.toolStripDropDownButton5.Image = CType(resources.GetObject("toolStripDropDownButton5.Image"), System.Drawing.Image)
		Me.toolStripDropDownButton5.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripDropDownButton5.Name = "toolStripDropDownButton5"
		Me.toolStripDropDownButton5.Size = New System.Drawing.Size(66, 22)
		Me.toolStripDropDownButton5.Text = "&Krediti"
		'
		'noviKreditToolStripMenuItem
		'
		Me.noviKreditToolStripMenuItem.Name = "noviKreditToolStripMenuItem"
		Me.noviKreditToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
		Me.noviKreditToolStripMenuItem.Text = "Novi kredit"
		AddHandler Me.noviKreditToolStripMenuItem.Click, AddressOf Me.NoviKreditToolStripMenuItemClick
		'
		'toolStripDropDownButton3
		'
		Me.toolStripDropDownButton3.Image = CType(resources.GetObject("toolStripDropDownButton3.Image"), System.Drawing.Image)
		Me.toolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripDropDownButton3.Name = "toolStripDropDownButton3"
		Me.toolStripDropDownButton3.Size = New System.Drawing.Size(67, 22)
		Me.toolStripDropDownButton3.Text = "&Pomoć"
		'
		'toolStripButton1
		'
		Me.toolStripButton1.Image = CType(resources.GetObject("toolStripButton1.Image"), System.Drawing.Image)
		Me.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.toolStripButton1.Name = "toolStripButton1"
		Me.toolStripButton1.Size = New System.Drawing.Size(62, 22)
		Me.toolStripButton1.Text = "Osvježi"
		AddHandler Me.toolStripButton1.Click, AddressOf Me.ToolStripButton1Click
		'
		'dataGrid2
		'
		Me.dataGrid2.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
		Me.dataGrid2.CaptionText = "Podaci o uplatama rate kredita"
		Me.dataGrid2.DataMember = ""
		Me.dataGrid2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.dataGrid2.Location = New System.Drawing.Point(516, 262)
		Me.dataGrid2.Name = "dataGrid2"
		Me.dataGrid2.Size = New System.Drawing.Size(482, 291)
		Me.dataGrid2.TabIndex = 35
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(0, 165)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(168, 24)
		Me.label2.TabIndex = 36
		Me.label2.Text = "Prezime člana:"
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(0, 118)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(168, 24)
		Me.label3.TabIndex = 37
		Me.label3.Text = "Ime člana:"
		'
		'label4
		'
		Me.label4.Location = New System.Drawing.Point(0, 77)
		Me.label4.Name = "label4"
		Me.label4.Size = New System.Drawing.Size(168, 24)
		Me.label4.TabIndex = 38
		Me.label4.Text = "ID broj člana:"
		'
		'label5
		'
		Me.label5.Font = New System.Drawing.Font("Arial Black", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label5.Location = New System.Drawing.Point(24, 569)
		Me.label5.Name = "label5"
		Me.label5.Size = New System.Drawing.Size(117, 42)
		Me.label5.TabIndex = 39
		Me.label5.Text = "ULOG:"
		'
		'statusStrip1
		'
		Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripStatusLabel1})
		Me.statusStrip1.Location = New System.Drawing.Point(0, 669)
		Me.statusStrip1.Name = "statusStrip1"
		Me.statusStrip1.Size = New System.Drawing.Size(1008, 22)
		Me.statusStrip1.TabIndex = 40
		Me.statusStrip1.Text = "statusStrip1"
		'
		'toolStripStatusLabel1
		'
		Me.toolStripStatusLabel1.Name = "toolStripStatusLabel1"
		Me.toolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
		'
		'label6
		'
		Me.label6.Font = New System.Drawing.Font("Arial Black", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label6.Location = New System.Drawing.Point(147, 569)
		Me.label6.Name = "label6"
		Me.label6.Size = New System.Drawing.Size(117, 42)
		Me.label6.TabIndex = 41
		'
		'nAPLATAKREDITAToolStripMenuItem
		'
		Me.nAPLATAKREDITAToolStripMenuItem.Name = "nAPLATAKREDITAToolStripMenuItem"
		Me.nAPLATAKREDITAToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
		Me.nAPLATAKREDITAToolStripMenuItem.Text = "Naplata kredita"
		AddHandler Me.nAPLATAKREDITAToolStripMenuItem.Click, AddressOf Me.NAPLATAKREDITAToolStripMenuItemClick
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(1008, 691)
		Me.Controls.Add(Me.label6)
		Me.Controls.Add(Me.statusStrip1)
		Me.Controls.Add(Me.label5)
		Me.Controls.Add(Me.label4)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.dataGrid2)
		Me.Controls.Add(Me.toolStrip1)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.DataGrid1)
		Me.Controls.Add(Me.pretraga_txt)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtPrezime)
		Me.Controls.Add(Me.txtIme)
		Me.Controls.Add(Me.txtID)
		Me.Controls.Add(Me.dataGrid)
		Me.Name = "Form1"
		Me.Text = "Form1"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		AddHandler Me.Load, AddressOf Me.Form1Load
		CType(Me.dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.toolStrip1.ResumeLayout(False)
		Me.toolStrip1.PerformLayout()
		CType(Me.dataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.statusStrip1.ResumeLayout(False)
		Me.statusStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Private nAPLATAKREDITAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private label6 As System.Windows.Forms.Label
	Private noviKreditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripDropDownButton5 As System.Windows.Forms.ToolStripDropDownButton
	Private toolStripButton1 As System.Windows.Forms.ToolStripButton
	Private toolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Private statusStrip1 As System.Windows.Forms.StatusStrip
	Private label5 As System.Windows.Forms.Label
	Friend label4 As System.Windows.Forms.Label
	Friend label3 As System.Windows.Forms.Label
	Friend label2 As System.Windows.Forms.Label
	Friend dataGrid2 As System.Windows.Forms.DataGrid
	Private automatskaNaplataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private prebijanjeDugaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripDropDownButton4 As System.Windows.Forms.ToolStripDropDownButton
	Private brisanjeČlanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private izmjenaPodatakaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private unosNovogČlanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private ispisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private iZLAZToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
	Private toolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
	Private toolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
	Private toolStrip1 As System.Windows.Forms.ToolStrip
End Class
