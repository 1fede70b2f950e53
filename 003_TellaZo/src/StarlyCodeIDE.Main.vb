' Main IDE form: loading sets up theme, text, settings, toolbox and project resources, and closing
' tears down the tray icon and tabs and saves the window size. A timer polls the editor in the
' selected tab on every tick and rebuilds the UI state from it. That state covers save buttons,
' the unsaved marker in the tab title, the Run commands, the line:column readout, the activities
' list and the validator error list. CurrentTB is the editor inside the selected tab, so every
' per-tick step reads from whichever tab is active. CreateTab builds, fills and registers a new
' editor tab and makes it the active one.
Imports PrivoTix
Imports PrivoTix.Manager
Imports PrivoTix.Widgets
Imports StarlyIDEtoolsNS
Imports MultiTabStrip
Imports System.IO
Imports SettingsManager
Imports StarlyCode_tools

Partial Public Class StarlyCodeIDE
    Inherits Form

#Region "Fields/Properties"

    Private ButtonActive As Integer = 0
    Private lastNavigatedDateTime As DateTime = DateTime.Now
    Private isDoingImportantStuff As Boolean = False
    ''' <summary>
    ''' Set first thing in FormClosing, before any tab is closed or settings are saved.
    ''' </summary>
    Private isIDEClosing As Boolean = False
    Private isJustCreated As Boolean = False

    Private infoStyle As New TextStyle(Brushes.Black, Nothing, FontStyle.Regular)
    Private warningStyle As New TextStyle(Brushes.BurlyWood, Nothing, FontStyle.Regular)
    Private errorStyle As New TextStyle(Brushes.Red, Nothing, FontStyle.Regular)
    Private successStyle As New TextStyle(Brushes.Green, Nothing, FontStyle.Regular)

    ''' <summary>
    ''' Shared by every editor tab: CreateTab passes this same list to each tab's autocomplete menu.
    ''' </summary>
    Private WithEvents IntSenseIMGList As ImageList

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Load and Close Methods"

    ''' <summary>
    ''' Project.ProjectPaths must already hold the project path, because resources are loaded from
    ''' its FullPath as the last step.
    ''' </summary>
    Private Sub StarlyCodeIDE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetTheme()

        TranslateForm()
        LoadSettings()
        LoadToolboxItems()

        LoadResources(Project.ProjectPaths.Paths.FullPath)
    End Sub

    Private Sub StarlyCodeIDE_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        isIDEClosing = True
        ' Tray icon disposal is wrapped in an empty Try, so a failure there still lets tabs close
        ' and the window geometry be saved.
        Try
            Notify1.Icon.Dispose()
            Notify1.Dispose()
        Catch
        End Try
        ' Tabs are closed and the IDE reset before CloseIDE stores the window size.
        CloseAllTabs()
        ResetIDE()
        CloseIDE()
    End Sub

    ''' <summary>
    ''' Width and Height are the form's current size, so a maximized window stores its maximized
    ''' dimensions. The maximized flag is written only for Maximized or Normal, so a minimized
    ''' window keeps the previously stored flag.
    ''' </summary>
    Public Sub CloseIDE()
        Settings.SetSettingValue("ide_last_width", Me.Width.ToString)
        Settings.SetSettingValue("ide_last_height", Me.Height.ToString)
        If Me.WindowState = FormWindowState.Maximized Then
            Settings.SetSettingValue("ide_maximized", "True")
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Settings.SetSettingValue("ide_maximized", "False")
        End If
        Settings.SetSettingsInVariables()
    End Sub

#End Region


#Region "Update Interface"

    ''' <summary>
    ''' Polling model: each tick re-derives every piece of UI state from the selected editor instead
    ''' of reacting to events. Exceptions are only written to the console, so one bad tick does not
    ''' interrupt the form.
    ''' </summary>
    Private Sub UpdateInterface_Tick(sender As Object, e As EventArgs) Handles UpdateInterface.Tick
        Try
            UseWebServerMenu1.Checked = Settings.UseWebServer
            ' The editor branch needs both a selected editor and at least one tab. Otherwise
            ' everything is hidden, disabled and cleared.
            If CurrentTB IsNot Nothing AndAlso TabControl1.Items.Count > 0 Then
                If Not TabControl1.Visible Then
                    TabControl1.Visible = True
                    DocumentMap1.Visible = True
                End If

                ' The current sheet follows the selected tab.
                If Project.ProjectPaths.CurrentSheet.FullPath <> TabControl1.SelectedItem.Tag Then Project.ProjectPaths.CurrentSheet.SetCurrentSheet(TabControl1.SelectedItem.Tag)
                ' Validation and activity parsing both run over the full editor text on every
                ' tick.
                CheckCodeValidatorIsEnabled()
                UpdateActivities()

                SaveMenu1.Enabled = CurrentTB.IsChanged
                BtnSave.Enabled = CurrentTB.IsChanged
                ' The marker is added only if the title lacks it, and removed otherwise. For
                ' example, "index.html" becomes "index.html *" while edited and returns to
                ' "index.html" once IsChanged is false.
                Select Case CurrentTB.IsChanged
                    Case True
                        If Not TabControl1.SelectedItem.Title.EndsWith(" *") Then TabControl1.SelectedItem.Title += " *"
                    Case False
                        TabControl1.SelectedItem.Title = TabControl1.SelectedItem.Title.Replace(" *", String.Empty)
                End Select

                SaveAllMenu1.Enabled = TabsChanges()
                BtnSaveAll.Enabled = TabsChanges()

                SetEditControls(CurrentTB.Focused)

                Select Case CurrentTB.Language
                    ' Relies on the numeric order of the Language enum: every value below HTML,
                    ' CSS and JS disable Run. Reordering the enum changes which files can be
                    ' run.
                    Case Is < Language.HTML, Language.CSS, Language.JS
                        RunReleaseMenu1.Enabled = False
                        RunReleaseCtxNotify.Enabled = False
                    Case Else
                        RunReleaseMenu1.Enabled = True
                        RunReleaseCtxNotify.Enabled = True
                End Select

                ' Selection positions are zero-based, so +1 gives the displayed values: a caret at
                ' the very start shows "1:1".
                Dim lineNumber As Integer = CurrentTB.Selection.Start.iLine + 1
                Dim columnNumber As Integer = CurrentTB.Selection.Start.iChar + 1
                LineColumnBtStrip1.Text = lineNumber & ":" & columnNumber
            Else
                TabControl1.Visible = False
                DocumentMap1.Visible = False
                ' With no editor open, the current sheet is cleared to an empty path.
                Project.ProjectPaths.CurrentSheet.SetCurrentSheet(String.Empty)

                SaveMenu1.Enabled = False
                BtnSave.Enabled = False
                SaveAllMenu1.Enabled = False
                BtnSaveAll.Enabled = False

                SetEditControls(False)

                RunReleaseMenu1.Enabled = False
                RunReleaseCtxNotify.Enabled = False

                LineColumnBtStrip1.Text = "0:0"

                ClearActivities()
                ClearErrorList()
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch each call. The text is parsed into
    ''' Project.Services.ActivitiesList, and each entry's Value is formatted for display. Its index
    ''' i is kept as a subitem, so a row maps back to its position in ActivitiesList.
    ''' </summary>
    Private Sub UpdateActivities()
        Try
            Project.Services.SetActivitiesList(CurrentTB.Text, CurrentTB.Language)

            ListActivities.Items.Clear()

            For i As Integer = 0 To Project.Services.ActivitiesList.Count - 1
                Dim activityItem As New ListViewItem(Project.Services.SetActivityItem(Project.Services.ActivitiesList(i).Value, CurrentTB.Language), 0)
                activityItem.SubItems.Add(i.ToString())

                ListActivities.Items.Add(activityItem)
            Next
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Private Sub ClearActivities()
        If ListActivities.Items.Count > 0 Then ListActivities.Items.Clear()
    End Sub

    ''' <summary>
    ''' Does nothing while the validator menu is unchecked, leaving error-list visibility as it was.
    ''' HTML, CSS and JS show and refresh the list; any other language hides it.
    ''' </summary>
    Private Sub CheckCodeValidatorIsEnabled()
        If CodeValidatorMenu1.Checked Then
            Select Case CurrentTB.Language
                Case Language.CSS, Language.HTML, Language.JS
                    ViewErrorListMenu1.Visible = True
                    ToolErrorList.Visible = True

                    UpdateErrorList()
                Case Else
                    DisableErrorList()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Picks the validator by language. For languages other than HTML, CSS and JS, the list is left
    ''' untouched.
    ''' </summary>
    Private Sub UpdateErrorList()
        Try
            If CodeValidatorMenu1.Checked Then
                Select Case CurrentTB.Language
                    Case Language.HTML
                        Dim errorList As List(Of ErrorInfo) = HTMLValidator.ValidateHtml(CurrentTB.Text)
                        AddErrorsInErrorList(errorList)

                    Case Language.CSS
                        Dim errorList As List(Of ErrorInfo) = CSSValidator.ValidateCSS(CurrentTB.Text)
                        AddErrorsInErrorList(errorList)

                    Case Language.JS
                        Dim errorList As List(Of ErrorInfo) = JavaScriptValidator.ValidateJS(CurrentTB.Text)
                        AddErrorsInErrorList(errorList)
                End Select
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing first makes the view show only the latest validation. Each row reads as the
    ''' error_code resource text, then the code, " - " and the reason, with line and position as
    ''' subitems. For example, code 5 with reason "x" appears as that prefix followed by "5 - x".
    ''' </summary>
    Private Sub AddErrorsInErrorList(errorList As List(Of ErrorInfo))
        ErrorListView.Items.Clear()

        For Each errorInfo As ErrorInfo In errorList
            Dim errorText As String = My.Resources.AppResources.error_code & errorInfo.ErrorCode & " - " & errorInfo.Reason

            Dim item As New ListViewItem(errorText, 0)
            item.SubItems.Add(errorInfo.Line)
            item.SubItems.Add(errorInfo.LinePosition)
            ErrorListView.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' If the error view is on screen when it becomes unavailable, the task list is shown in its
    ''' place.
    ''' </summary>
    Private Sub DisableErrorList()
        ViewErrorListMenu1.Visible = False
        ToolErrorList.Visible = False

        If ErrorListView.Visible Then
            SetTaskListOnView()
        End If
    End Sub

    Private Sub ClearErrorList()
        If ErrorListView.Items.Count > 0 Then
            ErrorListView.Items.Clear()
        End If
    End Sub

#End Region

#Region "TB Functions"

    ''' <summary>
    ''' Assumes the editor is the first control of the selected tab. The getter returns Nothing if
    ''' no tab is selected or that control is not a StarlyIDEtools. The setter selects the tab that
    ''' owns the given editor and focuses it.
    ''' </summary>
    Public Property CurrentTB As StarlyIDEtools
        Get
            If TabControl1.SelectedItem Is Nothing Then
                Return Nothing
            Else
                Return TryCast(TabControl1.SelectedItem.Controls.Item(0), StarlyIDEtools)
            End If
        End Get
        Set(value As StarlyIDEtools)
            TabControl1.SelectedItem = TryCast(value.Parent, MTabStripItem)
            value.Focus()
        End Set
    End Property

#End Region

    ''' <summary>
    ''' A Nothing path gives a "[new]" tab with empty text. VB's &lt;&gt; Nothing comparison also
    ''' treats an empty string as no file, so nothing is read for it.
    ''' </summary>
    Public Sub CreateTab(filePath As String)
        Try
            Dim tb As New StarlyIDEtools()

            'Set StarlyIDEtools properties
            tb.AllowDrop = True
            tb.AutoCompleteBrackets = True
            tb.BackColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_backColor")
            tb.BorderStyle = BorderStyle.None
            tb.BookmarkColor = SystemColors.Highlight
            tb.ChangedLineColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_edited_line_color")
            tb.ContextMenuStrip = ContextEdit
            tb.CurrentLineColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_current_line_color")
            tb.Dock = DockStyle.Fill
            tb.Font = New Font("Consolas", 9.75F)
            tb.ForeColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_foreColor")
            tb.IndentBackColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_indentBackColor")
            ' Every tab starts as HTML with <> and () bracket pairs, whatever the file's
            ' extension.
            tb.Language = Language.HTML
            tb.LeftBracket = "<"c
            tb.LeftBracket2 = "("c
            tb.RightBracket = ">"c
            tb.RightBracket2 = ")"c
            tb.LeftPadding = 17
            tb.LineNumberColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_line_number_color")
            tb.LineNumberStartValue = 1
            tb.SelectionColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_selectionColor")
            tb.ServiceLinesColor = CustomColors.getIDEColor(Settings.DarkTheme, "ide_service_line_color")
            tb.ShowFoldingLines = True
            tb.ShowLineNumbers = True
            tb.ShowScrollBars = True
            tb.TabLength = 2

            ' Semi-transparent gray marker (alpha 50 of 255).
            tb.AddStyle(New MarkerStyle(New SolidBrush(Color.FromArgb(50, Color.Gray))))

            'create tab
            Dim tabItem = New MTabStripItem(If(filePath IsNot Nothing, Path.GetFileName(filePath), "[new]"), tb)
            ' The tick compares this path with the current sheet's path to keep the two in step.
            tabItem.Tag = filePath
            If filePath <> Nothing Then
                tb.Text = File.ReadAllText(filePath)
            End If

            ' Undo history is cleared after loading, so the loaded text cannot be undone back to
            ' an empty editor.
            tb.ClearUndo()

            tb.Tag = New RtbInfo
            tb.IsChanged = False 'it prevents setting unsaved changes status to new openned document

            TabControl1.AddTab(tabItem)
            TabControl1.SelectedItem = tabItem
            tb.Focus()

            ' Delayed text and selection events fire after 1000 ms of inactivity.
            tb.DelayedTextChangedInterval = 1000

            tb.DelayedEventsInterval = 1000
            'attach event handlers
            AddHandler tb.TextChanged, AddressOf Editor_TextChanged
            ' Handlers are attached only after the file text was assigned, so loading the file
            ' never reaches Editor_TextChanged, which is added just above.
            AddHandler tb.SelectionChangedDelayed, AddressOf Editor_SelectionChangedDelayed
            AddHandler tb.KeyDown, AddressOf Editor_KeyDown
            AddHandler tb.MouseMove, AddressOf Editor_MouseMove
            AddHandler tb.ToolTipNeeded, AddressOf Editor_ToolTipNeeded
            AddHandler tb.DragEnter, AddressOf Editor_DragEnter
            AddHandler tb.DragDrop, AddressOf Editor_DragDrop

            tb.HighlightingRangeType = HighlightingRangeType.VisibleRange

            ' The document map always follows the most recently created tab.
            DocumentMap1.Target = tb
            DocumentMap1.ForeColor = Color.FromArgb(255, 51, 153, 255)

            IntelliSense.Menu.InitializeAutocompleteMenu(tb, IntSenseIMGList)
        Catch ex As Exception
            ' Retry re-runs CreateTab with the same path, so repeated failures keep showing the
            ' dialog until Cancel. A failure before AddTab leaves no tab behind.
            If MessageBox.Show(ex.Message, "Error", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = DialogResult.Retry Then
                CreateTab(filePath)
            End If
        End Try
    End Sub

#Region "New & Open Methods"

    ''' <summary>
    ''' Shows the new-project dialog modally; its result is not inspected here.
    ''' </summary>
    Private Sub CreateNewProject()
        Dim np As New NewProject With {
            .FirstStart = False
        }
        np.ShowDialog()
    End Sub

#End Region

End Class
