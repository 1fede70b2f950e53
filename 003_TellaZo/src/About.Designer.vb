<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        LblLink = New LinkLabel()
        LblMsg = New Label()
        ImgLogo = New PictureBox()
        LblVersion = New Label()
        LblTitle = New Label()
        Panel1 = New Panel()
        LblLicense = New LinkLabel()
        LblTitle2 = New Label()
        LblInfo = New Label()
        LblSubTitle = New Label()
        CType(ImgLogo, ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' LblLink
        ' 
        LblLink.ActiveLinkColor = SystemColors.HotTrack
        LblLink.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        LblLink.AutoSize = True
        LblLink.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        LblLink.LinkColor = SystemColors.Highlight
        LblLink.Location = New Point(548, 72)
        LblLink.Name = "LblLink"
        LblLink.Size = New Size(183, 19)
        LblLink.TabIndex = 10
        LblLink.TabStop = True
        LblLink.Text = "https://www.garleno.com/"
        LblLink.VisitedLinkColor = SystemColors.Highlight
        ' 
        ' LblMsg
        ' 
        LblMsg.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        LblMsg.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        LblMsg.Location = New Point(10, 380)
        LblMsg.Name = "LblMsg"
        LblMsg.Size = New Size(721, 63)
        LblMsg.TabIndex = 4
        LblMsg.Text = resources.GetString("LblMsg.Text")
        LblMsg.TextAlign = ContentAlignment.BottomLeft
        ' 
        ' ImgLogo
        ' 
        ImgLogo.Anchor = AnchorStyles.None
        ImgLogo.Image = My.Resources.Resources.Logo
        ImgLogo.Location = New Point(320, 137)
        ImgLogo.Name = "ImgLogo"
        ImgLogo.Size = New Size(100, 100)
        ImgLogo.SizeMode = PictureBoxSizeMode.StretchImage
        ImgLogo.TabIndex = 14
        ImgLogo.TabStop = False
        ' 
        ' LblVersion
        ' 
        LblVersion.Anchor = AnchorStyles.None
        LblVersion.AutoSize = True
        LblVersion.BackColor = Color.Transparent
        LblVersion.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point)
        LblVersion.ForeColor = SystemColors.ControlDarkDark
        LblVersion.Location = New Point(342, 329)
        LblVersion.Name = "LblVersion"
        LblVersion.Size = New Size(75, 25)
        LblVersion.TabIndex = 16
        LblVersion.Text = "Version"
        ' 
        ' LblTitle
        ' 
        LblTitle.Anchor = AnchorStyles.None
        LblTitle.AutoSize = True
        LblTitle.BackColor = Color.Transparent
        LblTitle.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point)
        LblTitle.Location = New Point(298, 246)
        LblTitle.Name = "LblTitle"
        LblTitle.Size = New Size(181, 46)
        LblTitle.TabIndex = 15
        LblTitle.Text = "NorviVex"
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.White
        Panel1.Controls.Add(LblLicense)
        Panel1.Controls.Add(LblTitle2)
        Panel1.Controls.Add(LblLink)
        Panel1.Dock = DockStyle.Top
        Panel1.Location = New Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(741, 91)
        Panel1.TabIndex = 17
        ' 
        ' LblLicense
        ' 
        LblLicense.ActiveLinkColor = SystemColors.HotTrack
        LblLicense.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        LblLicense.AutoSize = True
        LblLicense.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        LblLicense.LinkColor = SystemColors.Highlight
        LblLicense.Location = New Point(638, 53)
        LblLicense.Name = "LblLicense"
        LblLicense.Size = New Size(93, 19)
        LblLicense.TabIndex = 19
        LblLicense.TabStop = True
        LblLicense.Text = "License Terms"
        LblLicense.VisitedLinkColor = SystemColors.Highlight
        ' 
        ' LblTitle2
        ' 
        LblTitle2.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        LblTitle2.AutoSize = True
        LblTitle2.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point)
        LblTitle2.ForeColor = Color.Black
        LblTitle2.Location = New Point(10, 27)
        LblTitle2.Name = "LblTitle2"
        LblTitle2.Size = New Size(308, 46)
        LblTitle2.TabIndex = 18
        LblTitle2.Text = "NorviVex STUDIO"
        ' 
        ' LblInfo
        ' 
        LblInfo.AutoSize = True
        LblInfo.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        LblInfo.Location = New Point(10, 106)
        LblInfo.Name = "LblInfo"
        LblInfo.Size = New Size(168, 76)
        LblInfo.TabIndex = 19
        LblInfo.Text = "NorviVex Studio" & vbCrLf & "Version {version}" & vbCrLf & "© 2014-2025, Garleno." & vbCrLf & "All rights reserved."
        ' 
        ' LblSubTitle
        ' 
        LblSubTitle.Anchor = AnchorStyles.None
        LblSubTitle.AutoSize = True
        LblSubTitle.BackColor = Color.Transparent
        LblSubTitle.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point)
        LblSubTitle.Location = New Point(338, 285)
        LblSubTitle.Name = "LblSubTitle"
        LblSubTitle.Size = New Size(81, 28)
        LblSubTitle.TabIndex = 20
        LblSubTitle.Text = "STUDIO"
        ' 
        ' About
        ' 
        AutoScaleDimensions = New SizeF(8F, 17F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(247), CByte(247), CByte(247))
        ClientSize = New Size(741, 450)
        Controls.Add(LblTitle)
        Controls.Add(LblSubTitle)
        Controls.Add(LblInfo)
        Controls.Add(Panel1)
        Controls.Add(ImgLogo)
        Controls.Add(LblVersion)
        Controls.Add(LblMsg)
        Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MinimizeBox = False
        Name = "About"
        StartPosition = FormStartPosition.CenterScreen
        Text = "NorviVex Studio info"
        CType(ImgLogo, ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents LblLink As LinkLabel
    Friend WithEvents LblMsg As Label
    Friend WithEvents ImgLogo As PictureBox
    Friend WithEvents LblVersion As Label
    Friend WithEvents LblTitle As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LblTitle2 As Label
    Friend WithEvents LblInfo As Label
    Friend WithEvents LblSubTitle As Label
    Friend WithEvents LblLicense As LinkLabel
End Class
