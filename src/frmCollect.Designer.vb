Partial Class frmCollect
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

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuGetExisting As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQuit As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents prdoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents ppvd As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents mnuWriteReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents btnHelp As System.Windows.Forms.MenuItem
    Friend WithEvents lstEntries As System.Windows.Forms.ListBox
    Friend WithEvents lstSubEntries As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OleDbDataAdapter1 As Mono.Data.Sqlite.SqliteDataAdapter
    Friend WithEvents OleDbConnection1 As Mono.Data.Sqlite.SqliteConnection
    Friend WithEvents OleDbSelectCommand1 As Mono.Data.Sqlite.SqliteCommand
    Friend WithEvents OleDbInsertCommand1 As Mono.Data.Sqlite.SqliteCommand
    Friend WithEvents OleDbUpdateCommand1 As Mono.Data.Sqlite.SqliteCommand
    Friend WithEvents OleDbDeleteCommand1 As Mono.Data.Sqlite.SqliteCommand
    Friend WithEvents DsUtilization1 As hazplan.dsUtilization
    Friend WithEvents mnuHowToTell As System.Windows.Forms.MenuItem
    Friend WithEvents rboGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents rboMSSDS As System.Windows.Forms.RadioButton
    Friend WithEvents rboLabeling As System.Windows.Forms.RadioButton
    Friend WithEvents rboOther As System.Windows.Forms.RadioButton
    Friend WithEvents rboTraining As System.Windows.Forms.RadioButton
    Friend WithEvents grpBox As System.Windows.Forms.GroupBox
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMSHAReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOSHAReport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNaviate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBack As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLastField As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.MenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog2 As System.Windows.Forms.PrintDialog
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents txtElement As System.Windows.Forms.TextBox
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents mnuPreview As System.Windows.Forms.MenuItem
    Friend WithEvents grpGB3 As System.Windows.Forms.GroupBox
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnToChem As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents MSHAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OSHAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblGrp1 As System.Windows.Forms.Label
    Friend WithEvents lblgrp2 As System.Windows.Forms.Label
    Friend WithEvents lblGrp3 As System.Windows.Forms.Label
    Friend WithEvents lblGrp4 As System.Windows.Forms.Label
    Friend WithEvents lblGrp5 As System.Windows.Forms.Label
    Friend WithEvents mnuRevert As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToChem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNextCat As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrevCat As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFirstField As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCollect))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuNew = New System.Windows.Forms.MenuItem()
        Me.mnuMSHAReport = New System.Windows.Forms.MenuItem()
        Me.mnuOSHAReport = New System.Windows.Forms.MenuItem()
        Me.mnuGetExisting = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuSave = New System.Windows.Forms.MenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.MenuItem()
        Me.mnuRevert = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.mnuPreview = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.mnuWriteReport = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuQuit = New System.Windows.Forms.MenuItem()
        Me.mnuNaviate = New System.Windows.Forms.MenuItem()
        Me.mnuNext = New System.Windows.Forms.MenuItem()
        Me.mnuBack = New System.Windows.Forms.MenuItem()
        Me.mnuFirstField = New System.Windows.Forms.MenuItem()
        Me.mnuLastField = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuNextCat = New System.Windows.Forms.MenuItem()
        Me.mnuPrevCat = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.mnuToChem = New System.Windows.Forms.MenuItem()
        Me.btnHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHowToTell = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstEntries = New System.Windows.Forms.ListBox()
        Me.lstSubEntries = New System.Windows.Forms.ListBox()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.txtElement = New System.Windows.Forms.TextBox()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.rboGeneral = New System.Windows.Forms.RadioButton()
        Me.rboMSSDS = New System.Windows.Forms.RadioButton()
        Me.rboLabeling = New System.Windows.Forms.RadioButton()
        Me.rboTraining = New System.Windows.Forms.RadioButton()
        Me.rboOther = New System.Windows.Forms.RadioButton()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnToChem = New System.Windows.Forms.Button()
        Me.lblGrp4 = New System.Windows.Forms.Label()
        Me.lblGrp5 = New System.Windows.Forms.Label()
        Me.lblgrp2 = New System.Windows.Forms.Label()
        Me.lblGrp1 = New System.Windows.Forms.Label()
        Me.lblGrp3 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.prdoc = New System.Drawing.Printing.PrintDocument()
        Me.ppvd = New System.Windows.Forms.PrintPreviewDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OleDbDataAdapter1 = New Mono.Data.Sqlite.SqliteDataAdapter()
        Me.OleDbDeleteCommand1 = New Mono.Data.Sqlite.SqliteCommand()
        Me.OleDbConnection1 = New Mono.Data.Sqlite.SqliteConnection()
        Me.OleDbInsertCommand1 = New Mono.Data.Sqlite.SqliteCommand()
        Me.OleDbSelectCommand1 = New Mono.Data.Sqlite.SqliteCommand()
        Me.OleDbUpdateCommand1 = New Mono.Data.Sqlite.SqliteCommand()
        Me.grpBox = New System.Windows.Forms.GroupBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.lblAgency = New System.Windows.Forms.Label()
        Me.grpGB3 = New System.Windows.Forms.GroupBox()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.MSHAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OSHAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DsUtilization1 = New hazplan.dsUtilization()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBox.SuspendLayout()
        Me.grpGB3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DsUtilization1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem1, Me.mnuNaviate, Me.btnHelp})
        '
        'mnuItem1
        '
        Me.mnuItem1.Index = 0
        Me.mnuItem1.MdiList = True
        Me.mnuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuGetExisting, Me.MenuItem1, Me.mnuSave, Me.mnuSaveAs, Me.mnuRevert, Me.MenuItem14, Me.mnuPreview, Me.mnuPrint, Me.mnuWriteReport, Me.MenuItem5, Me.mnuQuit})
        Me.mnuItem1.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMSHAReport, Me.mnuOSHAReport})
        Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNew.Text = "&New"
        '
        'mnuMSHAReport
        '
        Me.mnuMSHAReport.Index = 0
        Me.mnuMSHAReport.Text = "MSHA Report"
        '
        'mnuOSHAReport
        '
        Me.mnuOSHAReport.Index = 1
        Me.mnuOSHAReport.Text = "OSHA Report"
        '
        'mnuGetExisting
        '
        Me.mnuGetExisting.Index = 1
        Me.mnuGetExisting.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuGetExisting.Text = "&Open..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "----------------------"
        '
        'mnuSave
        '
        Me.mnuSave.Index = 3
        Me.mnuSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuSave.Text = "&Save"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Index = 4
        Me.mnuSaveAs.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.mnuSaveAs.Text = "Save &As..."
        '
        'mnuRevert
        '
        Me.mnuRevert.Index = 5
        Me.mnuRevert.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuRevert.Text = "&Revert to Saved"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 6
        Me.MenuItem14.Text = "----------------------"
        '
        'mnuPreview
        '
        Me.mnuPreview.Index = 7
        Me.mnuPreview.Text = "Print Preview..."
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 8
        Me.mnuPrint.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuPrint.Text = "&Print..."
        '
        'mnuWriteReport
        '
        Me.mnuWriteReport.Index = 9
        Me.mnuWriteReport.Text = "Print to File..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 10
        Me.MenuItem5.Text = "----------------------"
        '
        'mnuQuit
        '
        Me.mnuQuit.Index = 11
        Me.mnuQuit.Shortcut = System.Windows.Forms.Shortcut.AltF4
        Me.mnuQuit.Text = "E&xit"
        '
        'mnuNaviate
        '
        Me.mnuNaviate.Index = 1
        Me.mnuNaviate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNext, Me.mnuBack, Me.mnuFirstField, Me.mnuLastField, Me.MenuItem4, Me.mnuNextCat, Me.mnuPrevCat, Me.MenuItem6, Me.mnuToChem})
        Me.mnuNaviate.Text = "&Navigate"
        '
        'mnuNext
        '
        Me.mnuNext.Index = 0
        Me.mnuNext.Shortcut = System.Windows.Forms.Shortcut.AltDownArrow
        Me.mnuNext.ShowShortcut = False
        Me.mnuNext.Text = "Next Field            Alt + Down"
        '
        'mnuBack
        '
        Me.mnuBack.Index = 1
        Me.mnuBack.Shortcut = System.Windows.Forms.Shortcut.AltUpArrow
        Me.mnuBack.ShowShortcut = False
        Me.mnuBack.Text = "Prev Field            Alt + Up"
        '
        'mnuFirstField
        '
        Me.mnuFirstField.Index = 2
        Me.mnuFirstField.ShowShortcut = False
        Me.mnuFirstField.Text = "First Field            Alt + Home       "
        '
        'mnuLastField
        '
        Me.mnuLastField.Index = 3
        Me.mnuLastField.ShowShortcut = False
        Me.mnuLastField.Text = "Last Field            Alt + End          "
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "------------------"
        '
        'mnuNextCat
        '
        Me.mnuNextCat.Index = 5
        Me.mnuNextCat.Shortcut = System.Windows.Forms.Shortcut.AltRightArrow
        Me.mnuNextCat.ShowShortcut = False
        Me.mnuNextCat.Text = "Next Category    Alt + Right"
        '
        'mnuPrevCat
        '
        Me.mnuPrevCat.Index = 6
        Me.mnuPrevCat.Shortcut = System.Windows.Forms.Shortcut.AltLeftArrow
        Me.mnuPrevCat.ShowShortcut = False
        Me.mnuPrevCat.Text = "Prev Category    Alt + Left"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.Text = "-----------------"
        '
        'mnuToChem
        '
        Me.mnuToChem.Index = 8
        Me.mnuToChem.Text = "Chemical List..."
        '
        'btnHelp
        '
        Me.btnHelp.Index = 2
        Me.btnHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHowToTell, Me.mnuAbout})
        Me.btnHelp.Text = "Help"
        '
        'mnuHowToTell
        '
        Me.mnuHowToTell.Index = 0
        Me.mnuHowToTell.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHowToTell.Text = "&Help..."
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 1
        Me.mnuAbout.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuAbout.Text = "Abou&t..."
        '
        'lstEntries
        '
        Me.lstEntries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstEntries.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEntries.ItemHeight = 16
        Me.lstEntries.Location = New System.Drawing.Point(155, 161)
        Me.lstEntries.Name = "lstEntries"
        Me.lstEntries.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstEntries.Size = New System.Drawing.Size(201, 260)
        Me.lstEntries.TabIndex = 0
        Me.lstEntries.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lstEntries, "Select specific items by clicking on this list")
        Me.lstEntries.Visible = False
        '
        'lstSubEntries
        '
        Me.lstSubEntries.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSubEntries.ItemHeight = 16
        Me.lstSubEntries.Location = New System.Drawing.Point(155, 161)
        Me.lstSubEntries.Name = "lstSubEntries"
        Me.lstSubEntries.Size = New System.Drawing.Size(201, 308)
        Me.lstSubEntries.TabIndex = 0
        Me.lstSubEntries.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lstSubEntries, "Select on any item to view, edit, or enter that information.")
        '
        'lblPrompt
        '
        Me.lblPrompt.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrompt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblPrompt.Location = New System.Drawing.Point(365, 56)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrompt.Size = New System.Drawing.Size(294, 102)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.Text = "How To"
        Me.lblPrompt.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolTip1.SetToolTip(Me.lblPrompt, "Provide the information requested in the white box below.")
        '
        'txtElement
        '
        Me.txtElement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtElement.Location = New System.Drawing.Point(365, 161)
        Me.txtElement.Multiline = True
        Me.txtElement.Name = "txtElement"
        Me.txtElement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtElement.Size = New System.Drawing.Size(294, 154)
        Me.txtElement.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtElement, "Enter the data requested by the prompt.")
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.SystemColors.Control
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblHelp.Location = New System.Drawing.Point(365, 318)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHelp.Size = New System.Drawing.Size(294, 150)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "Examples"
        Me.ToolTip1.SetToolTip(Me.lblHelp, "Some help in deciding precisely what information needs to be entered.")
        '
        'rboGeneral
        '
        Me.rboGeneral.AutoSize = True
        Me.rboGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.rboGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboGeneral.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rboGeneral.Location = New System.Drawing.Point(9, 24)
        Me.rboGeneral.Name = "rboGeneral"
        Me.rboGeneral.Size = New System.Drawing.Size(111, 20)
        Me.rboGeneral.TabIndex = 0
        Me.rboGeneral.Text = "1. General Info"
        Me.rboGeneral.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rboGeneral, "Category of information to be entered.  Click to view this category.")
        Me.rboGeneral.UseVisualStyleBackColor = False
        '
        'rboMSSDS
        '
        Me.rboMSSDS.AutoSize = True
        Me.rboMSSDS.BackColor = System.Drawing.SystemColors.Control
        Me.rboMSSDS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboMSSDS.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rboMSSDS.Location = New System.Drawing.Point(9, 53)
        Me.rboMSSDS.Name = "rboMSSDS"
        Me.rboMSSDS.Size = New System.Drawing.Size(91, 20)
        Me.rboMSSDS.TabIndex = 0
        Me.rboMSSDS.Text = "2. MSDSs  "
        Me.rboMSSDS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.rboMSSDS, "Category of information to be entered.  Click to view this category.")
        Me.rboMSSDS.UseVisualStyleBackColor = False
        '
        'rboLabeling
        '
        Me.rboLabeling.AutoSize = True
        Me.rboLabeling.BackColor = System.Drawing.SystemColors.Control
        Me.rboLabeling.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboLabeling.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rboLabeling.Location = New System.Drawing.Point(9, 82)
        Me.rboLabeling.Name = "rboLabeling"
        Me.rboLabeling.Size = New System.Drawing.Size(91, 20)
        Me.rboLabeling.TabIndex = 0
        Me.rboLabeling.Text = "3. Labeling"
        Me.ToolTip1.SetToolTip(Me.rboLabeling, "Category of information to be entered.  Click to view this category.")
        Me.rboLabeling.UseVisualStyleBackColor = False
        '
        'rboTraining
        '
        Me.rboTraining.AutoSize = True
        Me.rboTraining.BackColor = System.Drawing.SystemColors.Control
        Me.rboTraining.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboTraining.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rboTraining.Location = New System.Drawing.Point(9, 111)
        Me.rboTraining.Name = "rboTraining"
        Me.rboTraining.Size = New System.Drawing.Size(88, 20)
        Me.rboTraining.TabIndex = 0
        Me.rboTraining.Text = "4. Training"
        Me.ToolTip1.SetToolTip(Me.rboTraining, "Category of information to be entered.  Click to view this category.")
        Me.rboTraining.UseVisualStyleBackColor = False
        '
        'rboOther
        '
        Me.rboOther.AutoSize = True
        Me.rboOther.BackColor = System.Drawing.SystemColors.Control
        Me.rboOther.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rboOther.ForeColor = System.Drawing.SystemColors.MenuText
        Me.rboOther.Location = New System.Drawing.Point(9, 144)
        Me.rboOther.Name = "rboOther"
        Me.rboOther.Size = New System.Drawing.Size(71, 20)
        Me.rboOther.TabIndex = 0
        Me.rboOther.Text = "5. Other"
        Me.ToolTip1.SetToolTip(Me.rboOther, "Category of information to be entered.  Click to view this category.")
        Me.rboOther.UseVisualStyleBackColor = False
        '
        'btnLast
        '
        Me.btnLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLast.Location = New System.Drawing.Point(17, 111)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(75, 23)
        Me.btnLast.TabIndex = 70
        Me.btnLast.Text = "Last >>"
        Me.ToolTip1.SetToolTip(Me.btnLast, "To last category, last field")
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.Location = New System.Drawing.Point(17, 50)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 71
        Me.btnBack.Text = "< Prev"
        Me.ToolTip1.SetToolTip(Me.btnBack, "Previous field")
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(17, 23)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 72
        Me.btnNext.Text = "Next >"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Next field")
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        Me.btnFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFirst.Location = New System.Drawing.Point(17, 84)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(75, 23)
        Me.btnFirst.TabIndex = 69
        Me.btnFirst.Text = "<< First"
        Me.ToolTip1.SetToolTip(Me.btnFirst, "To first category, first field")
        Me.btnFirst.UseVisualStyleBackColor = True
        '
        'btnToChem
        '
        Me.btnToChem.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnToChem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnToChem.Location = New System.Drawing.Point(21, 369)
        Me.btnToChem.Name = "btnToChem"
        Me.btnToChem.Size = New System.Drawing.Size(113, 25)
        Me.btnToChem.TabIndex = 8
        Me.btnToChem.Text = "6. Chemical List"
        Me.ToolTip1.SetToolTip(Me.btnToChem, "To the chemical list")
        Me.btnToChem.UseVisualStyleBackColor = False
        '
        'lblGrp4
        '
        Me.lblGrp4.AutoSize = True
        Me.lblGrp4.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrp4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrp4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblGrp4.Location = New System.Drawing.Point(34, 114)
        Me.lblGrp4.Name = "lblGrp4"
        Me.lblGrp4.Size = New System.Drawing.Size(57, 16)
        Me.lblGrp4.TabIndex = 0
        Me.lblGrp4.Tag = "3"
        Me.lblGrp4.Text = "Training"
        Me.lblGrp4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblGrp4, "Category of information to be entered.  Click to view this category.")
        Me.lblGrp4.Visible = False
        '
        'lblGrp5
        '
        Me.lblGrp5.AutoSize = True
        Me.lblGrp5.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrp5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrp5.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblGrp5.Location = New System.Drawing.Point(34, 146)
        Me.lblGrp5.Name = "lblGrp5"
        Me.lblGrp5.Size = New System.Drawing.Size(40, 16)
        Me.lblGrp5.TabIndex = 0
        Me.lblGrp5.Tag = "4"
        Me.lblGrp5.Text = "Other"
        Me.lblGrp5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblGrp5, "Category of information to be entered.  Click to view this category.")
        Me.lblGrp5.Visible = False
        '
        'lblgrp2
        '
        Me.lblgrp2.AutoSize = True
        Me.lblgrp2.BackColor = System.Drawing.SystemColors.Control
        Me.lblgrp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgrp2.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblgrp2.Location = New System.Drawing.Point(34, 57)
        Me.lblgrp2.Name = "lblgrp2"
        Me.lblgrp2.Size = New System.Drawing.Size(63, 16)
        Me.lblgrp2.TabIndex = 0
        Me.lblgrp2.Tag = "1"
        Me.lblgrp2.Text = "MSSDSs"
        Me.lblgrp2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblgrp2, "Category of information to be entered.  Click to view this category.")
        Me.lblgrp2.Visible = False
        '
        'lblGrp1
        '
        Me.lblGrp1.AutoSize = True
        Me.lblGrp1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrp1.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblGrp1.Location = New System.Drawing.Point(34, 27)
        Me.lblGrp1.Name = "lblGrp1"
        Me.lblGrp1.Size = New System.Drawing.Size(80, 16)
        Me.lblGrp1.TabIndex = 0
        Me.lblGrp1.Tag = "0"
        Me.lblGrp1.Text = "General Info"
        Me.lblGrp1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblGrp1, "Category of information to be entered.  Click to view this category.")
        Me.lblGrp1.Visible = False
        '
        'lblGrp3
        '
        Me.lblGrp3.AutoSize = True
        Me.lblGrp3.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrp3.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblGrp3.Location = New System.Drawing.Point(34, 85)
        Me.lblGrp3.Name = "lblGrp3"
        Me.lblGrp3.Size = New System.Drawing.Size(60, 16)
        Me.lblGrp3.TabIndex = 0
        Me.lblGrp3.Tag = "2"
        Me.lblGrp3.Text = "Labeling"
        Me.lblGrp3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblGrp3, "Category of information to be entered.  Click to view this category.")
        Me.lblGrp3.Visible = False
        '
        'ppvd
        '
        Me.ppvd.AutoScroll = True
        Me.ppvd.AutoScrollMargin = New System.Drawing.Size(212, 232)
        Me.ppvd.AutoScrollMinSize = New System.Drawing.Size(96, 32)
        Me.ppvd.ClientSize = New System.Drawing.Size(1000, 746)
        Me.ppvd.Document = Me.prdoc
        Me.ppvd.Enabled = True
        Me.ppvd.Icon = CType(resources.GetObject("ppvd.Icon"), System.Drawing.Icon)
        Me.ppvd.Name = "ppvd"
        Me.ppvd.UseAntiAlias = True
        Me.ppvd.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(298, 92)
        Me.PictureBox1.TabIndex = 64
        Me.PictureBox1.TabStop = False
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "utilization", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("index", "index"), New System.Data.Common.DataColumnMapping("User", "User")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM utilization WHERE ([index] = ?) AND ([User] = ? OR ? IS NULL AND [Us" & _
            "er] IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.AddRange(New Mono.Data.Sqlite.SqliteParameter() {New Mono.Data.Sqlite.SqliteParameter("Original_index", System.Data.DbType.Int32, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "index", System.Data.DataRowVersion.Original, Nothing), New Mono.Data.Sqlite.SqliteParameter("Original_User", System.Data.DbType.String, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "User", System.Data.DataRowVersion.Original, Nothing), New Mono.Data.Sqlite.SqliteParameter("Original_User1", System.Data.DbType.String, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "User", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = resources.GetString("OleDbConnection1.ConnectionString")
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO utilization([User]) VALUES (?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.AddRange(New Mono.Data.Sqlite.SqliteParameter() {New Mono.Data.Sqlite.SqliteParameter("User", System.Data.DbType.String, 50, "User")})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT [index], [User] FROM utilization"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE utilization SET [User] = ? WHERE ([index] = ?) AND ([User] = ? OR ? IS NU" & _
            "LL AND [User] IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.AddRange(New Mono.Data.Sqlite.SqliteParameter() {New Mono.Data.Sqlite.SqliteParameter("User", System.Data.DbType.String, 50, "User"), New Mono.Data.Sqlite.SqliteParameter("Original_index", System.Data.DbType.Int32, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "index", System.Data.DataRowVersion.Original, Nothing), New Mono.Data.Sqlite.SqliteParameter("Original_User", System.Data.DbType.String, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "User", System.Data.DataRowVersion.Original, Nothing), New Mono.Data.Sqlite.SqliteParameter("Original_User1", System.Data.DbType.String, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "User", System.Data.DataRowVersion.Original, Nothing)})
        '
        'grpBox
        '
        Me.grpBox.BackColor = System.Drawing.SystemColors.Control
        Me.grpBox.Controls.Add(Me.rboGeneral)
        Me.grpBox.Controls.Add(Me.rboMSSDS)
        Me.grpBox.Controls.Add(Me.lblGrp1)
        Me.grpBox.Controls.Add(Me.lblgrp2)
        Me.grpBox.Controls.Add(Me.rboLabeling)
        Me.grpBox.Controls.Add(Me.lblGrp3)
        Me.grpBox.Controls.Add(Me.rboTraining)
        Me.grpBox.Controls.Add(Me.rboOther)
        Me.grpBox.Controls.Add(Me.lblGrp4)
        Me.grpBox.Controls.Add(Me.lblGrp5)
        Me.grpBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpBox.Location = New System.Drawing.Point(15, 161)
        Me.grpBox.Name = "grpBox"
        Me.grpBox.Size = New System.Drawing.Size(129, 183)
        Me.grpBox.TabIndex = 0
        Me.grpBox.TabStop = False
        Me.grpBox.Text = "Categories"
        '
        'lblAgency
        '
        Me.lblAgency.AutoSize = True
        Me.lblAgency.BackColor = System.Drawing.SystemColors.Control
        Me.lblAgency.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgency.Location = New System.Drawing.Point(361, 32)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(128, 20)
        Me.lblAgency.TabIndex = 0
        Me.lblAgency.Text = "Agency Report"
        '
        'grpGB3
        '
        Me.grpGB3.BackColor = System.Drawing.SystemColors.Control
        Me.grpGB3.Controls.Add(Me.btnNext)
        Me.grpGB3.Controls.Add(Me.btnBack)
        Me.grpGB3.Controls.Add(Me.btnLast)
        Me.grpGB3.Controls.Add(Me.btnFirst)
        Me.grpGB3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGB3.ForeColor = System.Drawing.SystemColors.MenuText
        Me.grpGB3.Location = New System.Drawing.Point(668, 160)
        Me.grpGB3.Name = "grpGB3"
        Me.grpGB3.Size = New System.Drawing.Size(108, 145)
        Me.grpGB3.TabIndex = 72
        Me.grpGB3.TabStop = False
        Me.grpGB3.Text = "Navigate"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument2
        '
        Me.PrintDocument2.DocumentName = ""
        '
        'PrintDialog2
        '
        Me.PrintDialog2.Document = Me.prdoc
        Me.PrintDialog2.UseEXDialog = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.toolStripSeparator, Me.ToolStripButton1, Me.PrintToolStripButton, Me.ToolStripSeparator1, Me.HelpToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(794, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MSHAToolStripMenuItem, Me.OSHAToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "&New"
        '
        'MSHAToolStripMenuItem
        '
        Me.MSHAToolStripMenuItem.Name = "MSHAToolStripMenuItem"
        Me.MSHAToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.MSHAToolStripMenuItem.Text = "MSHA"
        '
        'OSHAToolStripMenuItem
        '
        Me.OSHAToolStripMenuItem.Name = "OSHAToolStripMenuItem"
        Me.OSHAToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.OSHAToolStripMenuItem.Text = "OSHA"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "&Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Print Pre&view"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&Print"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'DsUtilization1
        '
        Me.DsUtilization1.DataSetName = "dsUtilization"
        Me.DsUtilization1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUtilization1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmCollect
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(794, 476)
        Me.Controls.Add(Me.btnToChem)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.lstSubEntries)
        Me.Controls.Add(Me.grpGB3)
        Me.Controls.Add(Me.txtElement)
        Me.Controls.Add(Me.lstEntries)
        Me.Controls.Add(Me.grpBox)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.lblPrompt)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(2, 3)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmCollect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NORBETOR HazComWriter -- New File"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBox.ResumeLayout(False)
        Me.grpBox.PerformLayout()
        Me.grpGB3.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DsUtilization1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
