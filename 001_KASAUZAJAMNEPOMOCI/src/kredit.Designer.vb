Partial Class kredit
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
	Friend WithEvents label1 As System.Windows.Forms.Label
	Friend WithEvents lblClan As System.Windows.Forms.Label
	Friend WithEvents label2 As System.Windows.Forms.Label
	Friend WithEvents lblUlog As System.Windows.Forms.Label
	Friend WithEvents label3 As System.Windows.Forms.Label
	Friend WithEvents txtIznos As System.Windows.Forms.TextBox
	Friend WithEvents label4 As System.Windows.Forms.Label
	Friend WithEvents txtBrRata As System.Windows.Forms.TextBox
	Friend WithEvents Button1 As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.label1 = New System.Windows.Forms.Label
		Me.lblClan = New System.Windows.Forms.Label
		Me.label2 = New System.Windows.Forms.Label
		Me.lblUlog = New System.Windows.Forms.Label
		Me.label3 = New System.Windows.Forms.Label
		Me.txtIznos = New System.Windows.Forms.TextBox
		Me.label4 = New System.Windows.Forms.Label
		Me.txtBrRata = New System.Windows.Forms.TextBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 15)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(150, 20)
		Me.label1.TabIndex = 0
		Me.label1.Text = "Član:"
		'
		'lblClan
		'
		Me.lblClan.Location = New System.Drawing.Point(170, 15)
		Me.lblClan.Name = "lblClan"
		Me.lblClan.Size = New System.Drawing.Size(160, 20)
		Me.lblClan.TabIndex = 1
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(12, 45)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(150, 20)
		Me.label2.TabIndex = 2
		Me.label2.Text = "Ulog:"
		'
		'lblUlog
		'
		Me.lblUlog.Location = New System.Drawing.Point(170, 45)
		Me.lblUlog.Name = "lblUlog"
		Me.lblUlog.Size = New System.Drawing.Size(160, 20)
		Me.lblUlog.TabIndex = 3
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(12, 75)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(150, 20)
		Me.label3.TabIndex = 4
		Me.label3.Text = "Iznos kredita:"
		'
		'txtIznos
		'
		Me.txtIznos.Location = New System.Drawing.Point(170, 72)
		Me.txtIznos.Name = "txtIznos"
		Me.txtIznos.Size = New System.Drawing.Size(160, 20)
		Me.txtIznos.TabIndex = 5
		'
		'label4
		'
		Me.label4.Location = New System.Drawing.Point(12, 105)
		Me.label4.Name = "label4"
		Me.label4.Size = New System.Drawing.Size(150, 20)
		Me.label4.TabIndex = 6
		Me.label4.Text = "Broj rata:"
		'
		'txtBrRata
		'
		Me.txtBrRata.Location = New System.Drawing.Point(170, 102)
		Me.txtBrRata.Name = "txtBrRata"
		Me.txtBrRata.Size = New System.Drawing.Size(160, 20)
		Me.txtBrRata.TabIndex = 7
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(170, 135)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(160, 32)
		Me.Button1.TabIndex = 8
		Me.Button1.Text = "Odobri kredit"
		AddHandler Me.Button1.Click, AddressOf Me.Button1Click
		'
		'kredit
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(350, 185)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.lblClan)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.lblUlog)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.txtIznos)
		Me.Controls.Add(Me.label4)
		Me.Controls.Add(Me.txtBrRata)
		Me.Name = "kredit"
		Me.Text = "Novi kredit"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
