<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FirstRun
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
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.TxtContract = New System.Windows.Forms.RichTextBox()
        Me.RadioAccept = New System.Windows.Forms.RadioButton()
        Me.RadioNotAccept = New System.Windows.Forms.RadioButton()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.LblName = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.LblSurname = New System.Windows.Forms.Label()
        Me.TxtSurname = New System.Windows.Forms.TextBox()
        Me.LblCompany = New System.Windows.Forms.Label()
        Me.TxtCompany = New System.Windows.Forms.TextBox()
        Me.LblUseMode = New System.Windows.Forms.Label()
        Me.ComboUseMode = New System.Windows.Forms.ComboBox()
        Me.LblCountry = New System.Windows.Forms.Label()
        Me.ComboCountry = New System.Windows.Forms.ComboBox()
        Me.LblLanguage = New System.Windows.Forms.Label()
        Me.ComboLanguage = New System.Windows.Forms.ComboBox()
        Me.BtnContinue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.AutoSize = True
        Me.LblTitle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.LblTitle.Location = New System.Drawing.Point(9, 9)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(124, 17)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "License agreement"
        '
        'TxtContract
        '
        Me.TxtContract.BackColor = System.Drawing.Color.White
        Me.TxtContract.Location = New System.Drawing.Point(12, 32)
        Me.TxtContract.Name = "TxtContract"
        Me.TxtContract.ReadOnly = True
        Me.TxtContract.Size = New System.Drawing.Size(536, 200)
        Me.TxtContract.TabIndex = 1
        Me.TxtContract.TabStop = False
        '
        'RadioAccept
        '
        Me.RadioAccept.AutoSize = True
        Me.RadioAccept.Location = New System.Drawing.Point(12, 238)
        Me.RadioAccept.Name = "RadioAccept"
        Me.RadioAccept.Size = New System.Drawing.Size(155, 17)
        Me.RadioAccept.TabIndex = 2
        Me.RadioAccept.Text = "I accept the agreement"
        Me.RadioAccept.UseVisualStyleBackColor = True
        '
        'RadioNotAccept
        '
        Me.RadioNotAccept.AutoSize = True
        Me.RadioNotAccept.Checked = True
        Me.RadioNotAccept.Location = New System.Drawing.Point(12, 261)
        Me.RadioNotAccept.Name = "RadioNotAccept"
        Me.RadioNotAccept.Size = New System.Drawing.Size(175, 17)
        Me.RadioNotAccept.TabIndex = 3
        Me.RadioNotAccept.TabStop = True
        Me.RadioNotAccept.Text = "I do not accept the agreement"
        Me.RadioNotAccept.UseVisualStyleBackColor = True
        '
        'LblInfo
        '
        Me.LblInfo.AutoSize = True
        Me.LblInfo.Location = New System.Drawing.Point(9, 290)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(120, 13)
        Me.LblInfo.TabIndex = 4
        Me.LblInfo.Text = "Your details"
        '
        'LblName
        '
        Me.LblName.AutoSize = True
        Me.LblName.Location = New System.Drawing.Point(9, 318)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(36, 13)
        Me.LblName.TabIndex = 5
        Me.LblName.Text = "Name"
        '
        'TxtName
        '
        Me.TxtName.Location = New System.Drawing.Point(110, 315)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(160, 22)
        Me.TxtName.TabIndex = 6
        '
        'LblSurname
        '
        Me.LblSurname.AutoSize = True
        Me.LblSurname.Location = New System.Drawing.Point(285, 318)
        Me.LblSurname.Name = "LblSurname"
        Me.LblSurname.Size = New System.Drawing.Size(51, 13)
        Me.LblSurname.TabIndex = 7
        Me.LblSurname.Text = "Surname"
        '
        'TxtSurname
        '
        Me.TxtSurname.Location = New System.Drawing.Point(388, 315)
        Me.TxtSurname.Name = "TxtSurname"
        Me.TxtSurname.Size = New System.Drawing.Size(160, 22)
        Me.TxtSurname.TabIndex = 8
        '
        'LblCompany
        '
        Me.LblCompany.AutoSize = True
        Me.LblCompany.Location = New System.Drawing.Point(9, 348)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(55, 13)
        Me.LblCompany.TabIndex = 9
        Me.LblCompany.Text = "Company"
        '
        'TxtCompany
        '
        Me.TxtCompany.Location = New System.Drawing.Point(110, 345)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(160, 22)
        Me.TxtCompany.TabIndex = 10
        '
        'LblUseMode
        '
        Me.LblUseMode.AutoSize = True
        Me.LblUseMode.Location = New System.Drawing.Point(285, 348)
        Me.LblUseMode.Name = "LblUseMode"
        Me.LblUseMode.Size = New System.Drawing.Size(55, 13)
        Me.LblUseMode.TabIndex = 11
        Me.LblUseMode.Text = "Use mode"
        '
        'ComboUseMode
        '
        Me.ComboUseMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUseMode.Location = New System.Drawing.Point(388, 345)
        Me.ComboUseMode.Name = "ComboUseMode"
        Me.ComboUseMode.Size = New System.Drawing.Size(160, 21)
        Me.ComboUseMode.TabIndex = 12
        '
        'LblCountry
        '
        Me.LblCountry.AutoSize = True
        Me.LblCountry.Location = New System.Drawing.Point(9, 378)
        Me.LblCountry.Name = "LblCountry"
        Me.LblCountry.Size = New System.Drawing.Size(47, 13)
        Me.LblCountry.TabIndex = 13
        Me.LblCountry.Text = "Country"
        '
        'ComboCountry
        '
        Me.ComboCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCountry.Items.AddRange(New Object() {"United States", "Italia"})
        Me.ComboCountry.Location = New System.Drawing.Point(110, 375)
        Me.ComboCountry.Name = "ComboCountry"
        Me.ComboCountry.Size = New System.Drawing.Size(160, 21)
        Me.ComboCountry.TabIndex = 14
        '
        'LblLanguage
        '
        Me.LblLanguage.AutoSize = True
        Me.LblLanguage.Location = New System.Drawing.Point(285, 378)
        Me.LblLanguage.Name = "LblLanguage"
        Me.LblLanguage.Size = New System.Drawing.Size(57, 13)
        Me.LblLanguage.TabIndex = 15
        Me.LblLanguage.Text = "Language"
        '
        'ComboLanguage
        '
        Me.ComboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLanguage.Items.AddRange(New Object() {"English", "Italiano"})
        Me.ComboLanguage.Location = New System.Drawing.Point(388, 375)
        Me.ComboLanguage.Name = "ComboLanguage"
        Me.ComboLanguage.Size = New System.Drawing.Size(160, 21)
        Me.ComboLanguage.TabIndex = 16
        '
        'BtnContinue
        '
        Me.BtnContinue.Enabled = False
        Me.BtnContinue.Location = New System.Drawing.Point(473, 412)
        Me.BtnContinue.Name = "BtnContinue"
        Me.BtnContinue.Size = New System.Drawing.Size(75, 26)
        Me.BtnContinue.TabIndex = 17
        Me.BtnContinue.Text = "Continue"
        Me.BtnContinue.UseVisualStyleBackColor = True
        '
        'FirstRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 450)
        Me.Controls.Add(Me.BtnContinue)
        Me.Controls.Add(Me.ComboLanguage)
        Me.Controls.Add(Me.LblLanguage)
        Me.Controls.Add(Me.ComboCountry)
        Me.Controls.Add(Me.LblCountry)
        Me.Controls.Add(Me.ComboUseMode)
        Me.Controls.Add(Me.LblUseMode)
        Me.Controls.Add(Me.TxtCompany)
        Me.Controls.Add(Me.LblCompany)
        Me.Controls.Add(Me.TxtSurname)
        Me.Controls.Add(Me.LblSurname)
        Me.Controls.Add(Me.TxtName)
        Me.Controls.Add(Me.LblName)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.RadioNotAccept)
        Me.Controls.Add(Me.RadioAccept)
        Me.Controls.Add(Me.TxtContract)
        Me.Controls.Add(Me.LblTitle)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FirstRun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StarlyCode Studio"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblTitle As Label
    Friend WithEvents TxtContract As RichTextBox
    Friend WithEvents RadioAccept As RadioButton
    Friend WithEvents RadioNotAccept As RadioButton
    Friend WithEvents LblInfo As Label
    Friend WithEvents LblName As Label
    Friend WithEvents TxtName As TextBox
    Friend WithEvents LblSurname As Label
    Friend WithEvents TxtSurname As TextBox
    Friend WithEvents LblCompany As Label
    Friend WithEvents TxtCompany As TextBox
    Friend WithEvents LblUseMode As Label
    Friend WithEvents ComboUseMode As ComboBox
    Friend WithEvents LblCountry As Label
    Friend WithEvents ComboCountry As ComboBox
    Friend WithEvents LblLanguage As Label
    Friend WithEvents ComboLanguage As ComboBox
    Friend WithEvents BtnContinue As Button
End Class
