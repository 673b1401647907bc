Partial Public Class Form1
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
	Friend WithEvents DG As System.Windows.Forms.DataGrid
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.DG = New System.Windows.Forms.DataGrid()
		CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		' 
		'DG
		' 
		Me.DG.DataMember = ""
		Me.DG.Dock = System.Windows.Forms.DockStyle.Fill
		Me.DG.HeaderForeColor = System.Drawing.SystemColors.ControlText
		Me.DG.Location = New System.Drawing.Point(0, 0)
		Me.DG.Name = "DG"
		Me.DG.Size = New System.Drawing.Size(608, 272)
		Me.DG.TabIndex = 0
		' 
		'Form1
		' 
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(608, 272)
		Me.Controls.Add(Me.DG)
		Me.Name = "Form1"
		Me.Text = "Form1"
		CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
