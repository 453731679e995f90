Partial Class izmjena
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
	Friend WithEvents txtIme As System.Windows.Forms.TextBox
	Friend WithEvents label2 As System.Windows.Forms.Label
	Friend WithEvents txtPrezime As System.Windows.Forms.TextBox
	Friend WithEvents label3 As System.Windows.Forms.Label
	Friend WithEvents txtAdresa As System.Windows.Forms.TextBox
	Friend WithEvents label4 As System.Windows.Forms.Label
	Friend WithEvents txtTel As System.Windows.Forms.TextBox
	Friend WithEvents label5 As System.Windows.Forms.Label
	Friend WithEvents txtGr As System.Windows.Forms.TextBox
	Friend WithEvents label6 As System.Windows.Forms.Label
	Friend WithEvents txtIznUp As System.Windows.Forms.TextBox
	Friend WithEvents label7 As System.Windows.Forms.Label
	Friend WithEvents txtSumUp As System.Windows.Forms.TextBox
	Friend WithEvents label8 As System.Windows.Forms.Label
	Friend WithEvents txtIznKr As System.Windows.Forms.TextBox
	Friend WithEvents label9 As System.Windows.Forms.Label
	Friend WithEvents txtSumKr As System.Windows.Forms.TextBox
	Friend WithEvents Button1 As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.label1 = New System.Windows.Forms.Label
		Me.txtIme = New System.Windows.Forms.TextBox
		Me.label2 = New System.Windows.Forms.Label
		Me.txtPrezime = New System.Windows.Forms.TextBox
		Me.label3 = New System.Windows.Forms.Label
		Me.txtAdresa = New System.Windows.Forms.TextBox
		Me.label4 = New System.Windows.Forms.Label
		Me.txtTel = New System.Windows.Forms.TextBox
		Me.label5 = New System.Windows.Forms.Label
		Me.txtGr = New System.Windows.Forms.TextBox
		Me.label6 = New System.Windows.Forms.Label
		Me.txtIznUp = New System.Windows.Forms.TextBox
		Me.label7 = New System.Windows.Forms.Label
		Me.txtSumUp = New System.Windows.Forms.TextBox
		Me.label8 = New System.Windows.Forms.Label
		Me.txtIznKr = New System.Windows.Forms.TextBox
		Me.label9 = New System.Windows.Forms.Label
		Me.txtSumKr = New System.Windows.Forms.TextBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'label1
		'
		Me.label1.Location = New System.Drawing.Point(12, 15)
		Me.label1.Name = "label1"
		Me.label1.Size = New System.Drawing.Size(150, 20)
		Me.label1.TabIndex = 0
		Me.label1.Text = "Ime:"
		'
		'txtIme
		'
		Me.txtIme.Location = New System.Drawing.Point(170, 12)
		Me.txtIme.Name = "txtIme"
		Me.txtIme.Size = New System.Drawing.Size(160, 20)
		Me.txtIme.TabIndex = 1
		'
		'label2
		'
		Me.label2.Location = New System.Drawing.Point(12, 45)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(150, 20)
		Me.label2.TabIndex = 2
		Me.label2.Text = "Prezime:"
		'
		'txtPrezime
		'
		Me.txtPrezime.Location = New System.Drawing.Point(170, 42)
		Me.txtPrezime.Name = "txtPrezime"
		Me.txtPrezime.Size = New System.Drawing.Size(160, 20)
		Me.txtPrezime.TabIndex = 3
		'
		'label3
		'
		Me.label3.Location = New System.Drawing.Point(12, 75)
		Me.label3.Name = "label3"
		Me.label3.Size = New System.Drawing.Size(150, 20)
		Me.label3.TabIndex = 4
		Me.label3.Text = "Adresa:"
		'
		'txtAdresa
		'
		Me.txtAdresa.Location = New System.Drawing.Point(170, 72)
		Me.txtAdresa.Name = "txtAdresa"
		Me.txtAdresa.Size = New System.Drawing.Size(160, 20)
		Me.txtAdresa.TabIndex = 5
		'
		'label4
		'
		Me.label4.Location = New System.Drawing.Point(12, 105)
		Me.label4.Name = "label4"
		Me.label4.Size = New System.Drawing.Size(150, 20)
		Me.label4.TabIndex = 6
		Me.label4.Text = "Telefon:"
		'
		'txtTel
		'
		Me.txtTel.Location = New System.Drawing.Point(170, 102)
		Me.txtTel.Name = "txtTel"
		Me.txtTel.Size = New System.Drawing.Size(160, 20)
		Me.txtTel.TabIndex = 7
		'
		'label5
		'
		Me.label5.Location = New System.Drawing.Point(12, 135)
		Me.label5.Name = "label5"
		Me.label5.Size = New System.Drawing.Size(150, 20)
		Me.label5.TabIndex = 8
		Me.label5.Text = "Obračunska:"
		'
		'txtGr
		'
		Me.txtGr.Location = New System.Drawing.Point(170, 132)
		Me.txtGr.Name = "txtGr"
		Me.txtGr.Size = New System.Drawing.Size(160, 20)
		Me.txtGr.TabIndex = 9
		'
		'label6
		'
		Me.label6.Location = New System.Drawing.Point(12, 165)
		Me.label6.Name = "label6"
		Me.label6.Size = New System.Drawing.Size(150, 20)
		Me.label6.TabIndex = 10
		Me.label6.Text = "Iznos uplate:"
		'
		'txtIznUp
		'
		Me.txtIznUp.Location = New System.Drawing.Point(170, 162)
		Me.txtIznUp.Name = "txtIznUp"
		Me.txtIznUp.Size = New System.Drawing.Size(160, 20)
		Me.txtIznUp.TabIndex = 11
		'
		'label7
		'
		Me.label7.Location = New System.Drawing.Point(12, 195)
		Me.label7.Name = "label7"
		Me.label7.Size = New System.Drawing.Size(150, 20)
		Me.label7.TabIndex = 12
		Me.label7.Text = "Suma uplate:"
		'
		'txtSumUp
		'
		Me.txtSumUp.Location = New System.Drawing.Point(170, 192)
		Me.txtSumUp.Name = "txtSumUp"
		Me.txtSumUp.Size = New System.Drawing.Size(160, 20)
		Me.txtSumUp.TabIndex = 13
		'
		'label8
		'
		Me.label8.Location = New System.Drawing.Point(12, 225)
		Me.label8.Name = "label8"
		Me.label8.Size = New System.Drawing.Size(150, 20)
		Me.label8.TabIndex = 14
		Me.label8.Text = "Iznos rate kredita:"
		'
		'txtIznKr
		'
		Me.txtIznKr.Location = New System.Drawing.Point(170, 222)
		Me.txtIznKr.Name = "txtIznKr"
		Me.txtIznKr.Size = New System.Drawing.Size(160, 20)
		Me.txtIznKr.TabIndex = 15
		'
		'label9
		'
		Me.label9.Location = New System.Drawing.Point(12, 255)
		Me.label9.Name = "label9"
		Me.label9.Size = New System.Drawing.Size(150, 20)
		Me.label9.TabIndex = 16
		Me.label9.Text = "Suma kredita:"
		'
		'txtSumKr
		'
		Me.txtSumKr.Location = New System.Drawing.Point(170, 252)
		Me.txtSumKr.Name = "txtSumKr"
		Me.txtSumKr.Size = New System.Drawing.Size(160, 20)
		Me.txtSumKr.TabIndex = 17
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(170, 285)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(160, 32)
		Me.Button1.TabIndex = 18
		Me.Button1.Text = "Spremi izmjene"
		AddHandler Me.Button1.Click, AddressOf Me.Button1Click
		'
		'izmjena
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(350, 335)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.label1)
		Me.Controls.Add(Me.txtIme)
		Me.Controls.Add(Me.label2)
		Me.Controls.Add(Me.txtPrezime)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.txtAdresa)
		Me.Controls.Add(Me.label4)
		Me.Controls.Add(Me.txtTel)
		Me.Controls.Add(Me.label5)
		Me.Controls.Add(Me.txtGr)
		Me.Controls.Add(Me.label6)
		Me.Controls.Add(Me.txtIznUp)
		Me.Controls.Add(Me.label7)
		Me.Controls.Add(Me.txtSumUp)
		Me.Controls.Add(Me.label8)
		Me.Controls.Add(Me.txtIznKr)
		Me.Controls.Add(Me.label9)
		Me.Controls.Add(Me.txtSumKr)
		Me.Name = "izmjena"
		Me.Text = "Izmjena podataka"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
