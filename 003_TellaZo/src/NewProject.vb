Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports StarlyCode_tools
Imports PrivoTix
Imports StarLib
Public Class NewProject

    Private writeText As StreamWriter 'create the stream writer for writing the file
    Private isProjectCreated As Boolean = False 'control if project is created.

    Public FirstStart As Boolean = False
    Private indexName As String = "index.html"

    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr

    '#####Form Events#######
    Private Sub NewProject_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetTheme()
        TranslateForm()
        SetPosition()
        SetupForm()
    End Sub

    Private Sub NewProject_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        SetPosition()
    End Sub

    '###### SetTheme
    ''' <summary>
    ''' <para>Sets the theme settings for a Windows Forms form.</para>
    ''' <para>This subroutine applies the renderer of the chosen theme to the menu
    ''' and sets the icons of the explorer tree view.</para>
    ''' </summary>
    Private Sub SetTheme()

        Dim colors As ProfessionalColorTable
        If SettingsManager.Settings.DarkTheme = True Then
            colors = New StarlyProColorTable.DarkColor()
        Else
            colors = New StarlyProColorTable.LightColor()
        End If
        Dim renderer = New StarlyCodeProfessionalRenderer(colors, SettingsManager.Settings.DarkTheme)
        'Apply to the menu strip.
        MenuStrip1.Renderer = renderer
        ' This sets icons on the main IDE's explorer tree, not on this form.
        Icons.SetTreeViewIcons(StarlyCodeIDE.ExplorerTreeView)
    End Sub

    '###### Translate the form
    Private Sub TranslateForm()
        Me.Text = My.Resources.AppResources.newproject_title
        AboutToolStripMenuItem.Text = My.Resources.AppResources.text_about
        Label1.Text = My.Resources.AppResources.newproject_lbl1
        Label2.Text = My.Resources.AppResources.newproject_lbl2
        CheckBox1.Text = My.Resources.AppResources.newproject_set_path_default

    End Sub

    '###### Set initial position
    Private Sub SetPosition()

        ' The "/" yields a Double that is rounded on assignment, e.g. (741 - 100) / 2 = 320.5
        ' becomes 320.
        ImgLogo.Left = (SplitContainer1.Panel2.Width - ImgLogo.Width) / 2
        LblTitle.Left = (SplitContainer1.Panel2.Width - LblTitle.Width) / 2
        LblSubTitle.Left = (SplitContainer1.Panel2.Width - LblSubTitle.Width) / 2
        ' Text is set before centering because the AutoSize width depends on it.
        LblVersion.Text = $"Version {My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString()}"
        LblVersion.Left = (SplitContainer1.Panel2.Width - LblVersion.Width) / 2

    End Sub

    '###### Setup form controls ####
    Private Sub SetupForm()

        ' Height is the box's client height plus 2 and the top is -1, so the button covers the
        ' inner edge on both sides.
        BtnExplore.Size = New Size(25, TextBox2.ClientSize.Height + 2)
        BtnExplore.Location = New Point(TextBox2.ClientSize.Width - BtnExplore.Width - 1, -1)
        BtnExplore.FlatStyle = FlatStyle.Flat
        BtnExplore.Cursor = Cursors.Default
        BtnExplore.FlatAppearance.BorderSize = 0

        BtnExplore.Dock = DockStyle.Right
        ' The button becomes a child of the text box itself, so it moves with the box and sits
        ' inside its border.
        TextBox2.Controls.Add(BtnExplore)
        ' EM_SETMARGINS (0xD3) with wParam 2 (EC_RIGHTMARGIN) puts the button width in the high
        ' word of lParam as the right margin, so typed text stops short of the embedded button
        ' instead of running under it.
        SendMessage(TextBox2.Handle, &HD3, 2, BtnExplore.Width << 16)

        If String.IsNullOrWhiteSpace(SettingsManager.Settings.DefaultFolder) Then
            TextBox2.Text = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "StarlyCode Studio", "Projects")
        Else
            TextBox2.Text = SettingsManager.Settings.DefaultFolder
        End If

        'Suggest valid project  name

        TextBox1.Text = CheckProjectName("WebProject", TextBox2.Text, 1)
    End Sub

    '###### Check project name
    Private Function CheckProjectName(ProjectName As String, ProjectDir As String, startNumber As Integer) As String

        ' Returns the first name from startNumber upward with no folder in ProjectDir, e.g.
        ' WebProject1 existing gives WebProject2.
        Dim counter As Integer = startNumber
        'Check if the name is already used
        Dim tmpName As String = ProjectName & counter.ToString
        Do
            tmpName = ProjectName & counter.ToString
            If Not Directory.Exists(Path.Combine(ProjectDir, tmpName)) Then
                Exit Do
            Else
                counter = counter + 1
            End If
        Loop
        Return tmpName

    End Function

    '##### Ok Click and confirm the solution creation
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Trimmed values are written back, so the checks and the created paths use the same
        ' strings.
        TextBox1.Text = Trim(TextBox1.Text)
        TextBox2.Text = Trim(TextBox2.Text)

        Try

            'Check name and directory
            If String.IsNullOrEmpty(TextBox2.Text.Replace(".", "")) Or String.IsNullOrWhiteSpace(TextBox2.Text.Replace(".", "")) Then Throw New Exception(My.Resources.AppResources.notice_fill_all)
            If Not Manager.Project.Validator.IsValidName(TextBox1.Text, True, False, Nothing) Then Throw New Exception(My.Resources.AppResources.error_solutions_name)
            Dim fullPath As String = Path.Combine(TextBox2.Text, TextBox1.Text)
            ' An existing folder is rejected before anything is written, so an existing project is
            ' never overwritten.
            If Directory.Exists(fullPath) Then Throw New Exception(My.Resources.AppResources.notice_project_exists)

            'Get information
            Dim rootDir As String = TextBox1.Text

            'Check if a default directory is set
            Select Case CheckBox1.Checked
                ' The default folder is saved before the solution is created, so it stays saved
                ' even if creation then throws.
                Case True
                    SettingsManager.Settings.SetSettingValue("default_folder", TextBox2.Text)
                    SettingsManager.Settings.SetSettingsInVariables()
            End Select

            'Create the solution with its files

            CheckAndCreateSolution(rootDir, fullPath)

            'Update current project paths
            Manager.Project.ProjectPaths.Paths.SetPath(fullPath, True)

            ' SetPath and FileName must be set before LoadResources, which reads FullPath,
            ' Directory and FileName to write and open the page.
            Manager.Project.ProjectPaths.Paths.FileName = TextBox1.Text

            'Update recent projects
            SettingsManager.Settings.UpdateRecentProjects(Path.Combine(Manager.Project.ProjectPaths.Paths.FullPath, Manager.Project.ProjectPaths.Paths.SolutionName + ".scsln"))
            LoadResources()

            'Update the status bar
            StarlyCodeIDE.StatusBtStrip1.Text = "Ready"

            'Update the form title
            StarlyCodeIDE.SetTitle(Manager.Project.ProjectPaths.Paths.FileName + " - StarlyCode Studio")

            'Project created. Update the value
            isProjectCreated = True

            ' FirstStart is cleared before Close, so FormClosing does not bring the start page
            ' back.
            Select Case FirstStart
                Case True
                    FirstStart = False
                    StarlyCodeIDE.Visible = True
            End Select
            'Close the form
            Me.Close()


        Catch ex As Exception
            ' Validation failures and I/O errors both end here; the message is shown and the
            ' dialog stays open for correction.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try

    End Sub

    '###### Check and create solution ####
    Private Sub CheckAndCreateSolution(rootDir As String, fullPath As String)

        ' A missing template file throws here and is reported by the Ok handler's message box.
        Dim sslFileContent As String = File.ReadAllText(My.Application.Info.DirectoryPath & "\Resx\Solutions.scres")
        Dim solutionName As String = TextBox1.Text
        Dim scslnFullPath As String = Path.Combine(fullPath, solutionName & ".scsln")
        Dim actualVersion As String = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString()
        Dim defaultSSLversion As String = Manager.Project.ProjectPaths.Paths.defaultSSLVersion
        Manager.Project.Services.CreateSolution(rootDir,
                                                  fullPath,
                                                  sslFileContent,
                                                  actualVersion,
                                                  defaultSSLversion,
                                                  solutionName,
                                                  scslnFullPath,
                                                  indexName,
                                                  StarlyCodeIDE.ExplorerTreeView)

    End Sub

    '##### Click on explore button
    Private Sub BtnExplore_Click(sender As Object, e As EventArgs) Handles BtnExplore.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox2.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ' #######Load resources
    '''<summary>
    ''' Loads the resources for the application.
    ''' </summary>
    Public Sub LoadResources()

        ' Example: Directory "C:\P" and FullPath "C:\P\Site" give sheet "C:\P\Site\index.html",
        ' then sheetPath "Site\index.html" once the leading separator is dropped.
        Dim sheet = Path.Combine(Manager.Project.ProjectPaths.Paths.FullPath, indexName)
        Dim sheetPath As String = sheet.Replace(Manager.Project.ProjectPaths.Paths.Directory, String.Empty).Replace("/", "\")
        If sheetPath.StartsWith("\") Or sheetPath.StartsWith("/") Then sheetPath = sheetPath.Substring(1)
        Dim parentFolder As String = Path.GetDirectoryName(sheetPath)

        'Add the file to the file reference section of the xml file
        Manager.Project.Services.AddFileToIntelliSenseDoc(indexName)

        'Update the intellisense menu items
        Widgets.IntelliSense.Menu.UpdateAutocompleteMenu()

        'Write some basic code for basic html page
        Dim sheetCode As String = Manager.Project.Services.SetLanguageCode(My.Application.Info.DirectoryPath, ".html", Manager.Project.ProjectPaths.Paths.FileName, SettingsManager.Settings.UserName + " " + SettingsManager.Settings.UserSurname)

        'Create an instance of the StreamWriter class and pass the file path

        writeText = File.CreateText(sheet)
        Try
            writeText.Write(sheetCode)
        Finally
            writeText.Close()
        End Try
        ' Old tabs are closed before the IDE is reset and the new page is opened.
        StarlyCodeIDE.CloseAllTabs()

        'Reset tabcontrol and treeview and open the created file
        StarlyCodeIDE.ResetIDE()

        'Set current webpage
        Manager.Project.ProjectPaths.CurrentSheet.SetCurrentSheet(sheet)

        StarlyCodeIDE.CreateTab(sheet)

        'Update last file referenced in solution
        Manager.Project.Services.AddOpenedTabReferenceToSolution(sheetPath)

        'Clear UndoHistory
        StarlyCodeIDE.CurrentTB.ClearUndo()

        'Set the language syntaxFile by extension
        StarlyCodeIDE.SetEditorLang()

        'Expand the TreeView
        StarlyCodeIDE.ExplorerTreeView.ExpandAll()

    End Sub

    'Control if this form is called at first start
    Private Sub NewProject_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Only on first start does closing without a project return to the start page.
        Select Case FirstStart
            Case True
                'If a project isn't created, come back to start page
                If Not isProjectCreated Then StartPage.Visible = True
        End Select
    End Sub

    '###########################################HERE ARE ALL FORM BUTTONS EVENTS########################################################################
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        About.Visible = True
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ' Exact, case-sensitive comparison; only a path identical to the saved default disables
        ' the option.
        If TextBox2.Text = SettingsManager.Settings.DefaultFolder Then
            CheckBox1.Enabled = False
        Else
            CheckBox1.Enabled = True
        End If
    End Sub
End Class
