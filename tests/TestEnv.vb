Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports SettingsManager
Imports TellaZo

''' <summary>
''' Shared steps of the tests: a fresh application-data folder (XDG_CONFIG_HOME under Mono), a
''' project made through the program's own New project form, and calls of the forms' handlers.
''' </summary>
Public Module TestEnv
    ''' <summary>
    ''' An xdg-open and a cmd of the tests' own, first on PATH for the whole run: each writes its
    ''' arguments as a line of this file, so a test sees what the program handed to the desktop.
    ''' </summary>
    Public ReadOnly OpenLog As String = RecordOpens()

    Private Function RecordOpens() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "scs-bin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim log As String = Path.Combine(dir, "opened")
        For Each name As String In {"xdg-open", "cmd"}
            File.WriteAllText(Path.Combine(dir, name), "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & log & "'" & vbLf)
            Process.Start("chmod", "+x " & Path.Combine(dir, name)).WaitForExit()
        Next
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ''' <summary>
    ''' Runs the action and returns the lines it gave the opener or the terminal, waiting up to
    ''' five seconds for count of them.
    ''' </summary>
    Public Function Opened(action As Action, Optional count As Integer = 1) As String()
        File.Delete(OpenLog)
        action()
        For i As Integer = 1 To 50
            If File.Exists(OpenLog) AndAlso File.ReadAllLines(OpenLog).Length >= count Then Exit For
            Thread.Sleep(100)
        Next
        Return If(File.Exists(OpenLog), File.ReadAllLines(OpenLog), New String() {})
    End Function

    Public Function NewAppData() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "scs-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        Return dir
    End Function

    Public Function NewSettings() As String
        Dim dir As String = NewAppData()
        Settings.CheckAndCreateSettingsFile(False, "1.0.0", "1.1")
        Return dir
    End Function

    ''' <summary>
    ''' Runs a form's private event handler, as the control it handles would.
    ''' </summary>
    Public Sub Handler(target As Object, name As String, Optional e As EventArgs = Nothing)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, {Nothing, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' The IDE as the program's forms reach it (its default instance), shown.
    ''' </summary>
    Public Function Ide() As StarlyCodeIDE
        Return TellaZo.My.MyProject.Forms.StarlyCodeIDE
    End Function

    ''' <summary>
    ''' Makes project "Site" in a new temporary folder with the New project form's Ok, shows a new
    ''' IDE on it and returns the project folder.
    ''' </summary>
    Public Function NewIdeProject() As String
        Dim root As String = NewSettings()
        TellaZo.My.MyProject.Forms.StarlyCodeIDE = Nothing
        Dim np As New NewProject()
        np.TextBox1.Text = "Site"
        np.TextBox2.Text = root
        Handler(np, "Button2_Click")
        Ide().Show()
        Application.DoEvents()
        ' One tick of the interface timer, as the running program has within a moment.
        Handler(Ide(), "UpdateInterface_Tick")
        Return Path.Combine(root, "Site")
    End Function

    ''' <summary>
    ''' Closes the IDE without its questions, so the next test gets a new one.
    ''' </summary>
    Public Sub CloseIde()
        TellaZo.My.MyProject.Forms.StarlyCodeIDE.Dispose()
        TellaZo.My.MyProject.Forms.StarlyCodeIDE = Nothing
    End Sub
End Module
