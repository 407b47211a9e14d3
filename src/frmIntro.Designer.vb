<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIntro
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		System.Windows.Forms.Application.EnableVisualStyles()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnMSHA As System.Windows.Forms.Button
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents btnOSHA As System.Windows.Forms.Button
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIntro))
		Me.btnMSHA = New System.Windows.Forms.Button
		Me.btnExit = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.btnOSHA = New System.Windows.Forms.Button
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnMSHA
		'
		Me.btnMSHA.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnMSHA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnMSHA.Location = New System.Drawing.Point(23, 257)
		Me.btnMSHA.Name = "btnMSHA"
		Me.btnMSHA.Size = New System.Drawing.Size(156, 24)
		Me.btnMSHA.TabIndex = 0
		Me.btnMSHA.Text = "Produce MSHA Report"
		Me.ToolTip1.SetToolTip(Me.btnMSHA, "Click here to produce a plan for your mine to submit to  MSHA")
		Me.btnMSHA.UseVisualStyleBackColor = False
		'
		'btnExit
		'
		Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnExit.Location = New System.Drawing.Point(406, 257)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(156, 24)
		Me.btnExit.TabIndex = 2
		Me.btnExit.Text = "Exit HazComWriter"
		Me.ToolTip1.SetToolTip(Me.btnExit, "Exit the program  now without working on your plan")
		Me.btnExit.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(19, 169)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(543, 61)
		Me.Label2.TabIndex = 0
		Me.Label2.Text = "The document produced by this NORBETOR HazComWriter is accepted by either MSHA or OS" & _
		"HA as the ""required written HazCom plan."""
		'
		'btnOSHA
		'
		Me.btnOSHA.BackColor = System.Drawing.SystemColors.ButtonHighlight
		Me.btnOSHA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOSHA.Location = New System.Drawing.Point(196, 257)
		Me.btnOSHA.Name = "btnOSHA"
		Me.btnOSHA.Size = New System.Drawing.Size(156, 24)
		Me.btnOSHA.TabIndex = 0
		Me.btnOSHA.Text = "Produce OSHA Report"
		Me.ToolTip1.SetToolTip(Me.btnOSHA, "Click here to produce a plan for your corporate facilty to submit to OSHA")
		Me.btnOSHA.UseVisualStyleBackColor = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(23, 21)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(336, 104)
		Me.PictureBox1.TabIndex = 6
		Me.PictureBox1.TabStop = False
		Me.ToolTip1.SetToolTip(Me.PictureBox1, "NORBETOR HazComWriter will help you develop a HazCom plan acceptable to OSHA and MSH" & _
		"A.")
		'
		'frmIntro
		'
		Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.ControlLight
		Me.CancelButton = Me.btnExit
		Me.ClientSize = New System.Drawing.Size(580, 304)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.btnOSHA)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.btnMSHA)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "frmIntro"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "HazComWriter"
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
