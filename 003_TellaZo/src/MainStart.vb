' Runs as a borderless splash form that prepares settings and language and then decides what opens
' next. Load registers the solution file extension, makes the settings folder and file, and
' applies the stored cultures; then Timer1 fades the form in and counts ticks. When the count
' ends, it opens the first run screen, the solution given on the command line, the last opened
' project, or the start page. A failed project load removes that entry from the recent list and
' shows the start page with the error.
Imports PrivoTix
Imports StarlyCode_tools
Imports System.IO
Imports SettingsManager
Imports System.ComponentModel

Public Class MainStart
    ''' <summary>
    ''' Window class style bit that is combined into CreateParams to get the drop shadow.
    ''' </summary>
    Private Const DropShadow = &H20000
    Private appDataPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Garleno", "StarlyCode Studio\")
    Private settingsPath As String = IO.Path.Combine(appDataPath, "Settings.scres")
    ''' <summary>
    ''' Ticks counted by Timer1 before the startup choice is made; reset to 0 once it is.
    ''' </summary>
    Private counter As Integer = 0

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' set the drop shadow flag for automatically drawing
            ' a drop shadow around the form
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or DropShadow
            Return cp
        End Get
    End Property

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None ' se volgiamo togliamo la barra del titolo.

        'calling the API CreateRoundRectRgn we will set 
        'rounded corners to our form
        ' FromHrgn copies the region, so the handle is deleted once it is copied.
        Dim roundRegion As IntPtr = CreateRoundRectRgn(0, 0, Me.Width, Me.Height, 20, 20)
        ' The ellipse arguments 20, 20 round each corner with a 20 by 20 pixel curve over the
        ' form's size at construction time.
        Me.Region = Region.FromHrgn(roundRegion)
        DeleteObject(roundRegion)
    End Sub

    Private Declare Function DeleteObject Lib "Gdi32.dll" (ByVal hObject As IntPtr) As Boolean

    Private Declare Function CreateRoundRectRgn Lib "Gdi32.dll" (
        ByVal nLeftRect As Integer,
        ByVal nTopRect As Integer,
        ByVal nRightRect As Integer,
        ByVal nBottomRect As Integer,
        ByVal nWidthEllipse As Integer,
        ByVal nHeightEllipse As Integer
    ) As IntPtr

    Private Sub MainStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must come before VerifyCulture, which reads values from the settings file that this step
        ' creates.
        SetupStarlyCode()

        VerifyCulture()

        'check if all the required dlls are present
        If Not Manager.Software.areAllDllsPresents(My.Application.Info.DirectoryPath) Then
            ' With the timer stopped the startup choice never runs; the form closes after the
            ' message instead.
            Timer1.Enabled = False
            MsgBox(My.Resources.AppResources.main_errordll, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
            ShellStart.Start(New ProcessStartInfo With {.FileName = My.Resources.AppResources.link_norvivex, .UseShellExecute = True})
            Me.Close()
        Else
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub SetupStarlyCode()
        Try
            ' A failure here is only reported, so the rest of the setup still runs.
            FileAssociations.SetAssociation(".scsln", "TellaZo", "StarlyCode Solution", Application.ExecutablePath)
        Catch ex As Exception
            MsgBox(ex.Message & Environment.NewLine & My.Resources.AppResources.notice_reinstall_norvivex, MsgBoxStyle.Critical, My.Resources.AppResources.app_name)
        End Try

        If Not Directory.Exists(appDataPath) Then
            My.Computer.FileSystem.CreateDirectory(appDataPath)
        End If

        Dim currentVersion As String = My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString() & "." & My.Application.Info.Version.Build.ToString()
        Dim defaultSSLVersion As String = Manager.Project.ProjectPaths.Paths.defaultSSLVersion
        Settings.CheckAndCreateSettingsFile(False, currentVersion, defaultSSLVersion)
    End Sub

    Private Sub VerifyCulture()
        ' A missing or blank culture falls back to en-US, written into the settings before they
        ' are loaded into variables.
        If String.IsNullOrWhiteSpace(Settings.Culture) Then
            Settings.SetSettingValue("culture", "en-US")
        End If

        If String.IsNullOrWhiteSpace(Settings.UICulture) Then
            Settings.SetSettingValue("ui_culture", "en-US")
            Settings.SetSettingValue("user_language", "English")
        End If

        Settings.SetSettingsInVariables()

        'imposta il linguaggio al programma
        My.Application.ChangeCulture(Settings.Culture)
        ' Default thread cultures are also set so threads started later pick up the same
        ' formatting and UI language.
        My.Application.ChangeUICulture(Settings.UICulture)

        'per tradurre le circostanze speciali di windows forms
        System.Globalization.CultureInfo.DefaultThreadCurrentCulture = My.Application.Culture
        System.Globalization.CultureInfo.DefaultThreadCurrentUICulture = My.Application.UICulture

        TranslateForm()
    End Sub

    Public Sub TranslateForm()
        'DO NOTHING
    End Sub

    'start up management
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Raises opacity by 0.25 per tick until it reaches 1, which takes four ticks from fully
        ' transparent.
        If Me.Opacity < 1 Then
            Me.Opacity = Me.Opacity + 0.25
        End If

        ' Counter goes from 0 to 100 over 100 ticks, and the branch below runs on the next tick,
        ' about 101 intervals after the timer starts.
        If counter <= 99 Then
            counter += 1
        Else
            Timer1.Enabled = False
            counter = 0

            If Not Settings.AgreementAccepted Then
                FirstRun.Visible = True
            Else
                ' A path passed on the command line wins over the recent projects list.
                If My.Application.CommandLineArgs.Count > 0 Then
                    GetSolutionData(My.Application.CommandLineArgs(0), False)
                Else
                    Dim lastOpenedPath As String = Settings.GetLastOpenedRecentProjects()
                    If String.IsNullOrEmpty(lastOpenedPath) Then
                        StartPage.Visible = True
                    Else
                        Try
                            ' isFromLastProjectRef is True here so the start page can tell that
                            ' the failing path came from the recent list.
                            GetSolutionData(lastOpenedPath, True)
                        Catch ex As Exception
                            StartPage.Visible = True
                        End Try
                    End If
                End If
            End If

            ' The splash closes in every branch, after the next form has been made visible.
            Me.Close()
        End If
    End Sub

    Private Sub GetSolutionData(sPath As String, isFromLastProjectRef As Boolean)
        Try
            ' The solution is searched into the IDE's tree before the project itself is loaded.
            Manager.Project.Services.SearchSolution(sPath, StarlyCodeIDE.ExplorerTreeView)

            'Il path è **SEMPRE** il Path del progetto, nel caso in cui riceve il path della soluzione
            'effettua una ricerca invertita, quindi taglia l'ultima parte del path 
            Dim projectDirectory = System.IO.Path.GetDirectoryName(sPath)

            ' For "C:\p\app.scsln" the project directory is "C:\p".
            LoadProject(projectDirectory)
        Catch ex As Exception
            ' TopMost is cleared so the start page is not hidden behind the splash.
            TopMost = False
            ' The failing path is dropped from the recent list, so it is not tried again on the
            ' next start.
            Settings.DeleteRecentProjectFromSettingsFile(sPath)
            StartPage.LoadFailed = True
            StartPage.isFromLastProjectRef = isFromLastProjectRef
            StartPage.failedMsg = ex.Message
            StartPage.Visible = True
        End Try
    End Sub

    Private Sub LoadProject(path As String)
        Try
            Manager.Project.ProjectPaths.Paths.SetPath(path, False)

            If Manager.Project.ProjectPaths.isProjectOk Then
                ' The recent entry is rebuilt from the loaded paths: FullPath "C:\p" and
                ' SolutionName "app" give "C:\p\app.scsln".
                Settings.UpdateRecentProjects(System.IO.Path.Combine(Manager.Project.ProjectPaths.Paths.FullPath, Manager.Project.ProjectPaths.Paths.SolutionName & ".scsln"))
                StarlyCodeIDE.CloseAllTabs()
                StarlyCodeIDE.StatusBtStrip1.Text = "Ready"
                StarlyCodeIDE.SetTitle(Manager.Project.ProjectPaths.Paths.FileName & " - StarlyCode Studio")
                TopMost = False
                StarlyCodeIDE.Visible = True
            Else
                ' Raised so GetSolutionData treats a project that fails the check like any other
                ' load error.
                Throw New Exception(My.Resources.AppResources.error_project_info)
            End If
        Catch ex As Exception
            ' The failure reaches the caller as it was, with its own message.
            Throw
        End Try
    End Sub

End Class
