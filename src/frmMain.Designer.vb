<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileLaunch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditCreate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLangEng = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLangHeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdLaunch = New System.Windows.Forms.Button()
        Me.grpLibrary = New System.Windows.Forms.GroupBox()
        Me.txtActive = New System.Windows.Forms.TextBox()
        Me.grpLibraries = New System.Windows.Forms.GroupBox()
        Me.iGridDatabase = New TenTec.Windows.iGridLib.iGrid()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.grpLibrary.SuspendLayout()
        Me.grpLibraries.SuspendLayout()
        CType(Me.iGridDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.LanguageToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(685, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileLaunch, Me.ToolStripSeparator1, Me.mnuFileExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'mnuFileLaunch
        '
        Me.mnuFileLaunch.Name = "mnuFileLaunch"
        Me.mnuFileLaunch.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileLaunch.Text = "Launch AMPS"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(152, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditCreate, Me.ToolStripSeparator2, Me.mnuEditRemove})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'mnuEditCreate
        '
        Me.mnuEditCreate.Name = "mnuEditCreate"
        Me.mnuEditCreate.Size = New System.Drawing.Size(169, 22)
        Me.mnuEditCreate.Text = "Create new library"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(166, 6)
        '
        'mnuEditRemove
        '
        Me.mnuEditRemove.Name = "mnuEditRemove"
        Me.mnuEditRemove.Size = New System.Drawing.Size(169, 22)
        Me.mnuEditRemove.Text = "Remove Library"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewAll})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'mnuViewAll
        '
        Me.mnuViewAll.Name = "mnuViewAll"
        Me.mnuViewAll.Size = New System.Drawing.Size(167, 22)
        Me.mnuViewAll.Text = "Show all columns"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLangEng, Me.mnuLangHeb})
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.LanguageToolStripMenuItem.Text = "Language"
        '
        'mnuLangEng
        '
        Me.mnuLangEng.Name = "mnuLangEng"
        Me.mnuLangEng.Size = New System.Drawing.Size(115, 22)
        Me.mnuLangEng.Text = "English"
        '
        'mnuLangHeb
        '
        Me.mnuLangHeb.Name = "mnuLangHeb"
        Me.mnuLangHeb.Size = New System.Drawing.Size(115, 22)
        Me.mnuLangHeb.Text = "Hebrew"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'cmdSelect
        '
        Me.cmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelect.Location = New System.Drawing.Point(520, 129)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(138, 44)
        Me.cmdSelect.TabIndex = 2
        Me.cmdSelect.Text = "Select"
        Me.cmdSelect.UseVisualStyleBackColor = True
        '
        'cmdLaunch
        '
        Me.cmdLaunch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLaunch.Location = New System.Drawing.Point(520, 57)
        Me.cmdLaunch.Name = "cmdLaunch"
        Me.cmdLaunch.Size = New System.Drawing.Size(138, 44)
        Me.cmdLaunch.TabIndex = 0
        Me.cmdLaunch.Text = "Launch AMPS"
        Me.cmdLaunch.UseVisualStyleBackColor = True
        '
        'grpLibrary
        '
        Me.grpLibrary.Controls.Add(Me.txtActive)
        Me.grpLibrary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpLibrary.Location = New System.Drawing.Point(27, 42)
        Me.grpLibrary.Name = "grpLibrary"
        Me.grpLibrary.Size = New System.Drawing.Size(343, 46)
        Me.grpLibrary.TabIndex = 6
        Me.grpLibrary.TabStop = False
        Me.grpLibrary.Text = "Active Library Database"
        '
        'txtActive
        '
        Me.txtActive.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtActive.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtActive.Location = New System.Drawing.Point(6, 19)
        Me.txtActive.Name = "txtActive"
        Me.txtActive.ReadOnly = True
        Me.txtActive.Size = New System.Drawing.Size(331, 29)
        Me.txtActive.TabIndex = 0
        Me.txtActive.TabStop = False
        '
        'grpLibraries
        '
        Me.grpLibraries.Controls.Add(Me.iGridDatabase)
        Me.grpLibraries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpLibraries.Location = New System.Drawing.Point(27, 129)
        Me.grpLibraries.Name = "grpLibraries"
        Me.grpLibraries.Size = New System.Drawing.Size(459, 319)
        Me.grpLibraries.TabIndex = 7
        Me.grpLibraries.TabStop = False
        Me.grpLibraries.Text = "Library Databases"
        '
        'iGridDatabase
        '
        Me.iGridDatabase.BackColor = System.Drawing.Color.Transparent
        Me.iGridDatabase.BorderStyle = TenTec.Windows.iGridLib.iGBorderStyle.Flat
        Me.iGridDatabase.DefaultAutoGroupRow.Height = 35
        Me.iGridDatabase.DefaultRow.Height = 35
        Me.iGridDatabase.DefaultRow.NormalCellHeight = 35
        Me.iGridDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.iGridDatabase.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.iGridDatabase.Header.Height = 35
        Me.iGridDatabase.Location = New System.Drawing.Point(3, 18)
        Me.iGridDatabase.Margin = New System.Windows.Forms.Padding(2)
        Me.iGridDatabase.Name = "iGridDatabase"
        Me.iGridDatabase.Size = New System.Drawing.Size(453, 298)
        Me.iGridDatabase.TabIndex = 1
        '
        'lblLine
        '
        Me.lblLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLine.Location = New System.Drawing.Point(27, 115)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(500, 2)
        Me.lblLine.TabIndex = 8
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 474)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.grpLibraries)
        Me.Controls.Add(Me.grpLibrary)
        Me.Controls.Add(Me.cmdLaunch)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeftLayout = True
        Me.Text = "AMPS Database Manager"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpLibrary.ResumeLayout(False)
        Me.grpLibrary.PerformLayout()
        Me.grpLibraries.ResumeLayout(False)
        CType(Me.iGridDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditRemove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLangEng As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLangHeb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents cmdLaunch As System.Windows.Forms.Button
    Friend WithEvents mnuFileLaunch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grpLibrary As System.Windows.Forms.GroupBox
    Friend WithEvents txtActive As System.Windows.Forms.TextBox
    Friend WithEvents grpLibraries As System.Windows.Forms.GroupBox
    Friend WithEvents iGridDatabase As TenTec.Windows.iGridLib.iGrid
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents mnuEditCreate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

End Class
