<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartPage
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell’editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartPage))
        Me.ImgLogo = New System.Windows.Forms.PictureBox()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.LblNewProject = New System.Windows.Forms.Label()
        Me.LblOpenProject = New System.Windows.Forms.Label()
        Me.IconNew = New System.Windows.Forms.PictureBox()
        Me.IconOpen = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyPathMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.AdvancedPanel1 = New StarLib.AdvancedPanel()
        Me.LblRecents = New System.Windows.Forms.Label()
        Me.LblSubTitle = New System.Windows.Forms.Label()
        Me.PnlContainer = New System.Windows.Forms.Panel()
        Me.IconConfigure = New System.Windows.Forms.PictureBox()
        Me.LblConfigure = New System.Windows.Forms.Label()
        Me.LblCopyright = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenProjectDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ImgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.AdvancedPanel1.SuspendLayout()
        Me.PnlContainer.SuspendLayout()
        CType(Me.IconConfigure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgLogo
        '
        Me.ImgLogo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ImgLogo.Image = My.Resources.Resources.Logo
        Me.ImgLogo.Location = New System.Drawing.Point(187, 44)
        Me.ImgLogo.Name = "ImgLogo"
        Me.ImgLogo.Size = New System.Drawing.Size(100, 100)
        Me.ImgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgLogo.TabIndex = 2
        Me.ImgLogo.TabStop = False
        '
        'LblTitle
        '
        Me.LblTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblTitle.AutoSize = True
        Me.LblTitle.BackColor = System.Drawing.Color.Transparent
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblTitle.Location = New System.Drawing.Point(165, 153)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(145, 37)
        Me.LblTitle.TabIndex = 3
        Me.LblTitle.Text = "NorviVex"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNewProject
        '
        Me.LblNewProject.AutoSize = True
        Me.LblNewProject.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblNewProject.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblNewProject.ForeColor = System.Drawing.Color.Black
        Me.LblNewProject.Location = New System.Drawing.Point(23, 8)
        Me.LblNewProject.Name = "LblNewProject"
        Me.LblNewProject.Size = New System.Drawing.Size(104, 13)
        Me.LblNewProject.TabIndex = 5
        Me.LblNewProject.Text = "Start a new project"
        Me.LblNewProject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOpenProject
        '
        Me.LblOpenProject.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblOpenProject.AutoSize = True
        Me.LblOpenProject.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblOpenProject.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblOpenProject.ForeColor = System.Drawing.Color.Black
        Me.LblOpenProject.Location = New System.Drawing.Point(23, 37)
        Me.LblOpenProject.Name = "LblOpenProject"
        Me.LblOpenProject.Size = New System.Drawing.Size(134, 13)
        Me.LblOpenProject.TabIndex = 6
        Me.LblOpenProject.Text = "Open an existing project"
        Me.LblOpenProject.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IconNew
        '
        Me.IconNew.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.IconNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IconNew.Image = My.Resources.Resources.add
        Me.IconNew.Location = New System.Drawing.Point(5, 5)
        Me.IconNew.Name = "IconNew"
        Me.IconNew.Size = New System.Drawing.Size(18, 18)
        Me.IconNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconNew.TabIndex = 7
        Me.IconNew.TabStop = False
        '
        'IconOpen
        '
        Me.IconOpen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.IconOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IconOpen.Image = My.Resources.Resources.Cartella
        Me.IconOpen.Location = New System.Drawing.Point(5, 34)
        Me.IconOpen.Name = "IconOpen"
        Me.IconOpen.Size = New System.Drawing.Size(18, 18)
        Me.IconOpen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconOpen.TabIndex = 8
        Me.IconOpen.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.ToolStripSeparator15, Me.DeleteMenuItem, Me.DeleteAllMenuItem, Me.ToolStripSeparator1, Me.CopyPathMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(315, 104)
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Enabled = False
        Me.OpenMenuItem.Name = "OpenMenuItem"
        Me.OpenMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.OpenMenuItem.Text = "Open Selected"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(311, 6)
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Enabled = False
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        Me.DeleteMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.DeleteMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.DeleteMenuItem.Text = "Delete Selected from Welcome Screen"
        '
        'DeleteAllMenuItem
        '
        Me.DeleteAllMenuItem.Name = "DeleteAllMenuItem"
        Me.DeleteAllMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.DeleteAllMenuItem.Text = "Delete All from Welcome Screen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(311, 6)
        '
        'CopyPathMenuItem
        '
        Me.CopyPathMenuItem.Enabled = False
        Me.CopyPathMenuItem.Name = "CopyPathMenuItem"
        Me.CopyPathMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.CopyPathMenuItem.Text = "Copy Path"
        '
        'LblVersion
        '
        Me.LblVersion.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblVersion.AutoSize = True
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblVersion.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LblVersion.Location = New System.Drawing.Point(209, 236)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(57, 20)
        Me.LblVersion.TabIndex = 13
        Me.LblVersion.Text = "Version"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.AdvancedPanel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblTitle)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblSubTitle)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PnlContainer)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblCopyright)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ImgLogo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LblVersion)
        Me.SplitContainer1.Panel2.Controls.Add(Me.MenuStrip1)
        Me.SplitContainer1.Size = New System.Drawing.Size(741, 450)
        Me.SplitContainer1.SplitterDistance = 294
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 14
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ListBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 21
        Me.ListBox1.Location = New System.Drawing.Point(0, 28)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(294, 422)
        Me.ListBox1.TabIndex = 21
        '
        'AdvancedPanel1
        '
        Me.AdvancedPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.AdvancedPanel1.ColorHover = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.AdvancedPanel1.ColorLeave = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.AdvancedPanel1.Controls.Add(Me.LblRecents)
        Me.AdvancedPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AdvancedPanel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.AdvancedPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedPanel1.Name = "AdvancedPanel1"
        Me.AdvancedPanel1.PanelHover = False
        Me.AdvancedPanel1.Size = New System.Drawing.Size(294, 28)
        Me.AdvancedPanel1.TabIndex = 20
        '
        'LblRecents
        '
        Me.LblRecents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblRecents.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblRecents.Location = New System.Drawing.Point(0, 0)
        Me.LblRecents.Name = "LblRecents"
        Me.LblRecents.Size = New System.Drawing.Size(294, 28)
        Me.LblRecents.TabIndex = 0
        Me.LblRecents.Text = "RECENT PROJECTS"
        Me.LblRecents.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSubTitle
        '
        Me.LblSubTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblSubTitle.AutoSize = True
        Me.LblSubTitle.BackColor = System.Drawing.Color.Transparent
        Me.LblSubTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblSubTitle.Location = New System.Drawing.Point(205, 192)
        Me.LblSubTitle.Name = "LblSubTitle"
        Me.LblSubTitle.Size = New System.Drawing.Size(65, 21)
        Me.LblSubTitle.TabIndex = 19
        Me.LblSubTitle.Text = "STUDIO"
        Me.LblSubTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlContainer
        '
        Me.PnlContainer.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PnlContainer.BackColor = System.Drawing.Color.Transparent
        Me.PnlContainer.Controls.Add(Me.IconConfigure)
        Me.PnlContainer.Controls.Add(Me.LblNewProject)
        Me.PnlContainer.Controls.Add(Me.LblConfigure)
        Me.PnlContainer.Controls.Add(Me.IconNew)
        Me.PnlContainer.Controls.Add(Me.LblOpenProject)
        Me.PnlContainer.Controls.Add(Me.IconOpen)
        Me.PnlContainer.Location = New System.Drawing.Point(151, 278)
        Me.PnlContainer.Name = "PnlContainer"
        Me.PnlContainer.Size = New System.Drawing.Size(172, 87)
        Me.PnlContainer.TabIndex = 18
        '
        'IconConfigure
        '
        Me.IconConfigure.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.IconConfigure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IconConfigure.Image = My.Resources.Resources.settings
        Me.IconConfigure.Location = New System.Drawing.Point(5, 64)
        Me.IconConfigure.Name = "IconConfigure"
        Me.IconConfigure.Size = New System.Drawing.Size(18, 18)
        Me.IconConfigure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconConfigure.TabIndex = 17
        Me.IconConfigure.TabStop = False
        '
        'LblConfigure
        '
        Me.LblConfigure.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblConfigure.AutoSize = True
        Me.LblConfigure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblConfigure.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblConfigure.ForeColor = System.Drawing.Color.Black
        Me.LblConfigure.Location = New System.Drawing.Point(23, 67)
        Me.LblConfigure.Name = "LblConfigure"
        Me.LblConfigure.Size = New System.Drawing.Size(120, 13)
        Me.LblConfigure.TabIndex = 16
        Me.LblConfigure.Text = "Configure Web Server"
        Me.LblConfigure.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCopyright
        '
        Me.LblCopyright.AutoSize = True
        Me.LblCopyright.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LblCopyright.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.LblCopyright.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LblCopyright.Location = New System.Drawing.Point(0, 438)
        Me.LblCopyright.Name = "LblCopyright"
        Me.LblCopyright.Size = New System.Drawing.Size(221, 12)
        Me.LblCopyright.TabIndex = 15
        Me.LblCopyright.Text = "Copyright © 2014-2025, Garleno. All rights reserved."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(446, 28)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.Info
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(72, 24)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'OpenProjectDialog
        '
        Me.OpenProjectDialog.Filter = "Soluzione NorviVex (*.scsln)|*.scsln"
        Me.OpenProjectDialog.Title = "Seleziona il progetto"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        '
        'StartPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(741, 450)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "StartPage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Welcome to NorviVex Studio"
        CType(Me.ImgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconOpen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.AdvancedPanel1.ResumeLayout(False)
        Me.PnlContainer.ResumeLayout(False)
        Me.PnlContainer.PerformLayout()
        CType(Me.IconConfigure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImgLogo As PictureBox
    Friend WithEvents LblTitle As Label
    Friend WithEvents LblNewProject As Label
    Friend WithEvents LblOpenProject As Label
    Friend WithEvents IconNew As PictureBox
    Friend WithEvents IconOpen As PictureBox
    Friend WithEvents LblVersion As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LblCopyright As Label
    Friend WithEvents LblConfigure As Label
    Friend WithEvents IconConfigure As PictureBox
    Friend WithEvents PnlContainer As Panel
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents OpenMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents DeleteMenuItem As ToolStripMenuItem
    Friend WithEvents LblSubTitle As Label
    Friend WithEvents OpenProjectDialog As OpenFileDialog
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents CopyPathMenuItem As ToolStripMenuItem
    Friend WithEvents AdvancedPanel1 As StarLib.AdvancedPanel
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents LblRecents As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents DeleteAllMenuItem As ToolStripMenuItem
End Class
