Partial Class izmjena
Inherits Unos_clanova

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.SuspendLayout()
		'
		'Button1
		'
		Me.Button1.Text = "Spremi izmjene"
		'
		'izmjena
		'
		Me.Name = "izmjena"
		Me.Text = "Izmjena podataka"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
