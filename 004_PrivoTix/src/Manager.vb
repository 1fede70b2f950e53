' Manages an editor project stored as a plain-text solution file. It validates names, keeps the
' open project and current sheet in shared fields, and reads and rewrites the solution's
' folder:['...'], file:['...'] and tab:['...'] entries. SearchSolution loads a project: it reads
' the version and name keys, upgrades older version keys, checks the section markers, collapses
' blank lines, then rebuilds the tree view and the IntelliSense directory and document lists. Each
' add, rename and delete method reads the whole file at Paths.SolutionPath, edits the text by
' string replacement and writes it back, so Paths must be set before any of them runs. Software
' checks that required libraries sit beside the executable.
Imports PrivoTix.My.Resources.AppResources
Imports StarlyIDEtoolsNS.Language
Imports StarlyCode_tools
Public Class Manager
    Public Class Project
        Public Class Validator
            ''' <summary>
            ''' Returns False as soon as one rule fails, and returns True only when all of them
            ''' pass. Any exception, such as one from a Nothing text, is logged and also gives
            ''' False.
            ''' </summary>
            Public Shared Function IsValidName(ByVal text As String, Optional ByVal checkLenght As Boolean = True, Optional ByVal checkFullName As Boolean = False, Optional ByVal fullName As String = Nothing) As Boolean
                ' These characters are rejected anywhere in text, in this method only.
                Dim invalidChars As String = "/?:&\*""<>|#%"
                Dim invalidNames As String() = {"aux", "com1", "com2", "com3", "com4", "com5", "com6", "com7", "com8", "com9", "con", "lpt1", "lpt2", "lpt3", "lpt4", "lpt5", "lpt6", "lpt7", "lpt8", "lpt9", "nul", "prn"}
                Try
                    ' ToLower makes reserved device names match in any case, so "CON" fails. The
                    ' whole text must equal the name, so "con.txt" passes this check.
                    For Each n In invalidNames
                        If text.ToLower = n Then
                            Return False
                        End If
                    Next
                    ' And evaluates both sides. The 50-character limit applies only when
                    ' checkLenght is True.
                    If checkLenght And text.Length > 50 Then
                        Return False
                    End If
                    Dim name As String
                    ' When checkFullName is True, the extension rule below looks at fullName
                    ' instead of text.
                    If checkFullName Then
                        name = Path.GetFileNameWithoutExtension(fullName)
                    Else
                        name = Path.GetFileNameWithoutExtension(text)
                    End If
                    ' name has already lost its last extension, so a second one means the input
                    ' had two, e.g. "page.min.js" gives "page.min", whose extension ".min" fails.
                    ' With no extension GetExtension gives an empty string, which VB treats as
                    ' equal to Nothing.
                    If Path.GetExtension(name) <> Nothing Then
                        Return False
                    End If
                    ' Text made only of dots and whitespace is allowed only when fullName is a
                    ' substring of the joined dotfile names. If fullName is Nothing, Contains
                    ' throws and the Catch returns False.
                    If String.IsNullOrWhiteSpace(text.Replace(".", "")) Then
                        If Not ".htaccess.gitattributes.gitignore".Contains(fullName) Then
                            Return False
                        End If
                    ElseIf text.Count(Function(c) invalidChars.Contains(c)) > 0 Then
                        Return False
                    End If
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    Return False
                End Try
                Return True
            End Function

            ''' <summary>
            ''' Checks a file name alone. It has no double-extension or dotfile rule, and its
            ''' character set differs: it allows &amp; # % but rejects [ ] and '. Keeping ' and ]
            ''' out means a stored file:['...'] entry cannot end early at a "']" inside the name.
            ''' </summary>
            Public Shared Function IsValidFileName(ByVal text As String, ByVal checkLenght As Boolean) As Boolean
                Dim invalidChars As String = "/?:\*""<>|[]'"
                Dim invalidNames As String() = {"aux", "com1", "com2", "com3", "com4", "com5", "com6", "com7", "com8", "com9", "con", "lpt1", "lpt2", "lpt3", "lpt4", "lpt5", "lpt6", "lpt7", "lpt8", "lpt9", "nul", "prn"}
                Try
                    For Each n In invalidNames
                        If text.ToLower = n Then
                            Return False
                        End If
                    Next
                    If checkLenght And text.Length > 50 Then
                        Return False
                    End If
                    ' A dots-only or blank name, such as "..", fails just like one holding a
                    ' rejected character.
                    If String.IsNullOrWhiteSpace(text.Replace(".", "")) OrElse text.Count(Function(c) invalidChars.Contains(c)) > 0 Then
                        Return False
                    End If
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    Return False
                End Try
                Return True
            End Function
        End Class

        Public Class ProjectPaths
            ''' <summary>
            ''' Shared flag read elsewhere. VerifyProject resets it to True before checking, so each
            ''' call reports only the current state.
            ''' </summary>
            Public Shared isProjectOk As Boolean = True
            ''' <summary>
            ''' The project counts as OK only when the solution file exists and, if a sheet is set,
            ''' that sheet's file exists too.
            ''' </summary>
            Public Shared Sub VerifyProject()
                isProjectOk = True
                Try
                    If Not File.Exists(Paths.SolutionPath) Then
                        isProjectOk = False
                    End If
                    ' A sheet path still Nothing compares equal to String.Empty in VB, so a
                    ' project with no open sheet skips the sheet check.
                    If CurrentSheet.FullPath <> String.Empty AndAlso Not File.Exists(CurrentSheet.FullPath) Then
                        isProjectOk = False
                    End If
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    isProjectOk = False
                End Try
            End Sub
            Public Shared Sub AskForDeleteDirectory()
                ' Only a Yes answer deletes. The whole project folder at Paths.FullPath is removed
                ' recursively, and a failure is only logged.
                Dim result As MsgBoxResult = MsgBox(notice_ask_delete, MsgBoxStyle.YesNo, app_name)
                If result = MsgBoxResult.Yes Then
                    Try
                        If Directory.Exists(Paths.FullPath) Then
                            Directory.Delete(Paths.FullPath, True)
                        End If
                    Catch ex As Exception
                        Console.WriteLine(ex.Message)
                    End Try
                End If
            End Sub
            ''' <summary>
            ''' Shared state of the open project. SetSolutionData and SetPath fill it, and the
            ''' Services methods read SolutionPath from it on every call.
            ''' </summary>
            Public Class Paths
                Public Shared Directory As String
                Public Shared FileName As String
                Public Shared FullPath As String
                Public Shared SolutionPath As String
                Public Shared SCSVersion As String
                Public Shared SSLVersion As String
                Public Shared SolutionName As String
                ''' <summary>
                ''' Written into the solution file's second version key whenever SearchSolution
                ''' upgrades an older project.
                ''' </summary>
                Public Shared ReadOnly defaultSSLVersion As String = "1.1"
                ''' <summary>
                ''' SolutionPath is built from SolutionName, so SetSolutionData must run first.
                ''' Example: FullPath "C:\Work\Site" with SolutionName "Site" gives Directory
                ''' "C:\Work", FileName "Site" and SolutionPath "C:\Work\Site\Site.scsln".
                ''' VerifyProject then refreshes isProjectOk for the new paths.
                ''' </summary>
                Public Shared Sub SetPath(ByVal SelectedPath As String, ByVal IsNewProject As Boolean)
                    FullPath = SelectedPath
                    Directory = Path.GetDirectoryName(FullPath)
                    FileName = Path.GetFileName(FullPath)
                    SolutionPath = Path.Combine(FullPath, SolutionName & ".scsln")
                    VerifyProject()
                End Sub
                ''' <summary>
                ''' Stores values only. SolutionPath is not recomputed here, so a changed name takes
                ''' effect in the path only at the next SetPath.
                ''' </summary>
                Public Shared Sub SetSolutionData(ByVal scsVer As String, ByVal sslVer As String, ByVal sName As String)
                    SCSVersion = scsVer
                    SSLVersion = sslVer
                    SolutionName = sName
                End Sub
            End Class

            Public Class CurrentSheet
                Public Shared FullPath As String
                Public Shared Name As String
                Public Shared Extension As String
                Public Shared FullName As String
                Public Shared Root As String
                Public Shared Language As String
                Public Shared Tag As Object
                ''' <summary>
                ''' Example: "C:\Work\Site\style\Main.CSS" with Paths.FullPath "C:\Work\Site" gives
                ''' Name "Main", Extension ".css", FullName "Main.css", Root "/style/Main.css" and
                ''' Language "css". Extension is lowered, but Name keeps its case.
                ''' </summary>
                Public Shared Sub SetCurrentSheet(ByVal path As String)
                    FullPath = path
                    Name = IO.Path.GetFileNameWithoutExtension(FullPath)
                    Extension = IO.Path.GetExtension(FullPath).ToLower
                    FullName = Name & Extension
                    Root = FullPath.Replace(Paths.FullPath, "").Replace("\", "/")
                    Language = Extension.Replace(".", "")
                    Tag = FullPath
                End Sub
            End Class

            ''' <summary>
            ''' Snapshot of the Paths fields taken with SetBackupPaths and restored with
            ''' SetPathsBack. The version fields are not part of it.
            ''' </summary>
            Public Class BackupPaths
                Public Shared Directory As String
                Public Shared FileName As String
                Public Shared FullPath As String
                Public Shared SolutionName As String
                Public Shared SolutionPath As String

                ''' <summary>
                ''' SolutionPath is part of the snapshot too, so after a failed open the previous
                ''' project is still found and saved.
                ''' </summary>
                Public Shared Sub SetBackupPaths()
                    Directory = Paths.Directory
                    FileName = Paths.FileName
                    FullPath = Paths.FullPath
                    SolutionName = Paths.SolutionName
                    SolutionPath = Paths.SolutionPath
                End Sub

                Public Shared Sub SetPathsBack()
                    Paths.Directory = Directory
                    Paths.FileName = FileName
                    Paths.FullPath = FullPath
                    Paths.SolutionName = SolutionName
                    Paths.SolutionPath = SolutionPath
                End Sub
            End Class
        End Class

        Public Class Services
            ''' <summary>
            ''' Holds the matches from the last SetActivitiesList call; each call replaces it.
            ''' </summary>
            Public Shared ActivitiesList As MatchCollection

#Region "Messages"

            ''' <summary>
            ''' True only for Yes; No or closing the box gives False.
            ''' </summary>
            Public Shared Function AcceptedToSave() As Boolean
                Dim result As MsgBoxResult = MsgBox(notice_ask_save_edits, MsgBoxStyle.YesNo, app_name)
                If result = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If
            End Function

            Public Shared Function ContinueWithoutSaving() As Boolean
                Dim result As MsgBoxResult = MsgBox(notice_ask_contine_without_saving, MsgBoxStyle.YesNo, app_name)
                If result = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If
            End Function

            ''' <summary>
            ''' Maps the answer to 1 for Yes, 2 for No and 0 for Cancel or closing the box, so
            ''' callers must treat 0 as abort.
            ''' </summary>
            Public Shared Function SaveBeforeExit() As Integer
                Dim result As MsgBoxResult = MsgBox(notice_ask_save_edits, MsgBoxStyle.YesNoCancel, app_name)
                Select Case result
                    Case MsgBoxResult.Yes
                        Return 1
                    Case MsgBoxResult.No
                        Return 2
                    Case Else
                        Return 0
                End Select
            End Function

            ''' <summary>
            ''' Same 1/2/0 mapping as SaveBeforeExit, with the save-before-run message.
            ''' </summary>
            Public Shared Function SaveBeforeRun() As Integer
                Dim result As MsgBoxResult = MsgBox(notice_ask_save_run, MsgBoxStyle.YesNoCancel, app_name)
                Select Case result
                    Case MsgBoxResult.Yes
                        Return 1
                    Case MsgBoxResult.No
                        Return 2
                    Case Else
                        Return 0
                End Select
            End Function

            Public Shared Function AskForCreateFile(ByVal FileName As String) As Boolean
                ' The %name% placeholder in the resource text is replaced with the file name
                ' before showing.
                Dim result As MsgBoxResult = MsgBox(notice_ask_create_file.Replace("%name%", FileName), MsgBoxStyle.YesNo, app_name)
                If result = MsgBoxResult.Yes Then
                    Return True
                Else
                    Return False
                End If
            End Function

            Public Shared Function AskForDeleteFile(ByVal fileName As String) As Boolean
                ' OK/Cancel dialog: only OK returns True.
                Dim result As MsgBoxResult = MsgBox(notice_delete_file.Replace("%name%", fileName), MsgBoxStyle.OkCancel, app_name)
                If result = MsgBoxResult.Ok Then
                    Return True
                Else
                    Return False
                End If
            End Function

            Public Shared Function AskForDeleteFolder(ByVal folderName As String) As Boolean
                Dim result As MsgBoxResult = MsgBox(notice_delete_folder.Replace("%name%", folderName), MsgBoxStyle.OkCancel, app_name)
                If result = MsgBoxResult.Ok Then
                    Return True
                Else
                    Return False
                End If
            End Function

#End Region

            Public Shared Sub SetActivitiesList(ByVal code As String, ByVal lang As StarlyIDEtoolsNS.Language)
                ' A language without activities matches nothing, so no other file's list is kept.
                Dim activitiesPattern As String = "(?!)"
                Select Case lang
                    Case HTML, HTA, XML
                        ' The lazy (.+?) stops at the first "-->". Without Singleline, '.' does
                        ' not cross line breaks, so the comment must sit on one line.
                        activitiesPattern = "<!--((?i)add|change|delete|hack|improve|undone|todo):(.+?)-->"
                    Case CSS
                        activitiesPattern = "\/\*((?i)add|change|delete|hack|improve|undone|todo):(.+?)\*\/"
                    Case JS, SCRES, CSHARP
                        ' For line comments, (.+) is greedy and runs to the end of the line.
                        activitiesPattern = "\/\/((?i)add|change|delete|hack|improve|undone|todo):(.+)"
                    Case PHP
                        activitiesPattern = "#((?i)add|change|delete|hack|improve|undone|todo):(.+)"
                    Case VBS, VB
                        activitiesPattern = "'((?i)add|change|delete|hack|improve|undone|todo):(.+)"
                End Select
                If Not String.IsNullOrEmpty(activitiesPattern) Then
                    Dim reg As New Regex(activitiesPattern)
                    ActivitiesList = reg.Matches(code)
                End If
            End Sub

            Public Shared Function SetActivityItem(ByVal item As String, ByVal lang As StarlyIDEtoolsNS.Language) As String
                Select Case lang
                    Case HTML, HTA, XML
                        item = item.Substring(4)
                        item = item.Substring(0, item.Length - 3)
                    Case CSS
                        item = item.Substring(2)
                        item = item.Substring(0, item.Length - 2)
                    Case JS, SCRES, CSHARP
                        item = item.Substring(2)
                    Case PHP, VBS, VB
                        item = item.Substring(1)
                End Select
                ' Line breaks are dropped and runs of two or more spaces become one, so the text
                ' shows on a single line.
                item = item.Replace(Environment.NewLine, "")
                item = Regex.Replace(item, " {2,}", " ")
                Return item
            End Function

            ''' <summary>
            ''' Reads the starter text from the Resx folder beside the executable. Only the HTML
            ''' template gets %title% and %author% filled. Other extensions give an empty sheet, and
            ''' a missing template file throws from ReadAllText.
            ''' </summary>
            Public Shared Function SetLanguageCode(ByVal ExeDirectory As String, ByVal LangChoosen As String, ByVal SheetName As String, ByVal DataUserFullName As String) As String
                Dim resxDir As String = ExeDirectory & "\Resx"
                Dim sheetCode As String
                Select Case LangChoosen
                    Case ".html"
                        sheetCode = File.ReadAllText(resxDir & "\index.html").Replace("%title%", SheetName).Replace("%author%", DataUserFullName)
                    Case ".php"
                        sheetCode = File.ReadAllText(resxDir & "\index.php")
                    Case ".css"
                        sheetCode = File.ReadAllText(resxDir & "\style.css")
                    Case Else
                        sheetCode = String.Empty
                End Select
                Return sheetCode
            End Function

            ''' <summary>
            ''' Exact, case-sensitive comparison. isSupportedTab instead lowers its input and also
            ''' accepts ".scres".
            ''' </summary>
            Public Shared Function ValidExtension(ByVal ext As String) As Boolean
                Dim supportedLanguages As String() = {".html", ".htm", ".css", ".js", ".php", ".xml", ".txt", ".rtf", ".svg", ".htaccess", ".gitattributes", ".gitignore", ".cs", ".vb"}
                Dim valid As Boolean = False
                For Each lang In supportedLanguages
                    If ext = lang Then
                        valid = True
                        Exit For
                    End If
                Next
                Return valid
            End Function

            ''' <summary>
            ''' Creates the project folder and its "style" subfolder, fills the template's five
            ''' placeholders and writes the solution file. It then loads it through SearchSolution,
            ''' so the template must hold every key and marker that method requires, or it throws.
            ''' </summary>
            Public Shared Sub CreateSolution(ByVal rootDir As String, ByVal fullPath As String, ByVal sText As String, ByVal scsVersion As String,
                                             ByVal sslVersion As String, ByVal sName As String, ByVal sPath As String, ByVal indexName As String,
                                             ByVal treeView As AdvancedTreeView)
                Directory.CreateDirectory(fullPath)
                Directory.CreateDirectory(Path.Combine(fullPath, "style"))
                sText = sText.Replace("%scs_version%", scsVersion).Replace("%ssl_version%", sslVersion).Replace("%solution_name%", sName).Replace("%root_directory%", rootDir).Replace("%index_file%", indexName)
                ' File.CreateText overwrites any existing file at sPath.
                Dim sw As StreamWriter = File.CreateText(sPath)
                sw.Write(sText)
                sw.Close()
                SearchSolution(sPath, treeView)
            End Sub

            ''' <summary>
            ''' Throws on a missing key, a missing section marker or a project saved by a newer
            ''' version. Paths is updated only at the end, so a failed load leaves the previous
            ''' solution data in place.
            ''' </summary>
            Public Shared Sub SearchSolution(ByVal sPath As String, ByVal treeView As AdvancedTreeView)
                Dim content As String = File.ReadAllText(sPath)

                Dim scsVersion As String
                Dim sslVersion As String
                Dim solutionName As String
                Dim lst As MatchCollection
                ' The two patterns strip the key prefix and the closing quote and semicolon.
                ' Example: "*solution-name: \"Site\";" loses "*solution-name: \"" and then "\";",
                ' leaving Site.
                Dim replaceFirstPattern As String = "\*(.+?): ?"""
                Dim replaceSecondPattern As String = """ ?;"

                ' ExplicitCapture turns off unnamed captures; only the first match's whole value
                ' is used.
                Dim findScsVersion As Regex = New Regex("\*(BraledorCode-Studio_version):(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
                Dim scsVersionList As MatchCollection = findScsVersion.Matches(content)
                Dim oldScsVersion As String
                If scsVersionList.Count > 0 Then
                    oldScsVersion = scsVersionList(0).Value
                    scsVersion = scsVersionList(0).Value
                    scsVersion = Regex.Replace(scsVersion, replaceFirstPattern, String.Empty)
                    scsVersion = Regex.Replace(scsVersion, replaceSecondPattern, String.Empty)
                Else
                    Throw New Exception(error_solution_alterated)
                End If

                Dim findSslVersion As Regex = New Regex("\*(BraledorScript-Language_version):(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
                Dim sslVersionList As MatchCollection = findSslVersion.Matches(content)
                Dim oldSslVersion As String
                If sslVersionList.Count > 0 Then
                    oldSslVersion = sslVersionList(0).Value
                    sslVersion = sslVersionList(0).Value
                    sslVersion = Regex.Replace(sslVersion, replaceFirstPattern, String.Empty)
                    sslVersion = Regex.Replace(sslVersion, replaceSecondPattern, String.Empty)
                Else
                    Throw New Exception(error_solution_alterated)
                End If
                Dim oldVer As Version = Nothing
                ' Versions are compared part by part, so a stored "1.10.0" is newer than 1.9.2.
                ' An unparseable value counts as 0.0, older than any running version above it.
                If Not Version.TryParse(scsVersion, oldVer) Then oldVer = New Version()
                Dim curVer As New Version()
                ' The running version is the entry assembly's Major.Minor.Build. If there is no
                ' entry assembly it is 0.0.
                Dim entryVer As Version = Reflection.Assembly.GetEntryAssembly()?.GetName().Version
                If entryVer IsNot Nothing Then curVer = New Version(entryVer.Major, entryVer.Minor, entryVer.Build)
                If oldVer > curVer Then
                    Throw New Exception(notice_project_modified_higher_version.Replace("%version%", scsVersion))
                ElseIf curVer > oldVer Then
                    Dim newScsVersion As String = curVer.ToString
                    ' The version is replaced inside the old key text, so the key's quoting and
                    ' spacing stay as they were.
                    Dim newScsText As String = oldScsVersion.Replace(scsVersion, newScsVersion)
                    Dim newSslText As String = oldSslVersion.Replace(sslVersion, ProjectPaths.Paths.defaultSSLVersion)
                    content = content.Replace(oldScsVersion, newScsText).Replace(oldSslVersion, newSslText)
                    Dim sw As StreamWriter = File.CreateText(sPath)
                    sw.Write(content)
                    sw.Close()

                    scsVersion = newScsVersion
                    sslVersion = ProjectPaths.Paths.defaultSSLVersion
                End If

                ' Read from the in-memory content after any upgrade; the name key itself is never
                ' rewritten.
                Dim findSolutionName As Regex = New Regex("\*(solution-name):(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
                lst = findSolutionName.Matches(content)
                If lst.Count > 0 Then
                    solutionName = lst(0).Value
                    solutionName = Regex.Replace(solutionName, replaceFirstPattern, String.Empty)
                    solutionName = Regex.Replace(solutionName, replaceSecondPattern, String.Empty)
                Else
                    Throw New Exception(error_solution_alterated)
                End If

                ' Both checks reread the file from disk, so they see the upgraded text written
                ' above.
                If Not checkSolutionIntegrity(sPath) Then
                    Throw New Exception(error_solution_alterated)
                End If
                fixSolutionData(sPath)
                ' The tree and both IntelliSense lists are cleared first, so nothing from a
                ' previously loaded project remains.
                treeView.Nodes.Clear()
                Widgets.IntelliSense.directories.Clear()
                Widgets.IntelliSense.documents.Clear()

                ' Matches entries like folder:['Site\style']. The lazy .+? ends each match at the
                ' first "']".
                Dim findFoldersInRows As New Regex("(folder:)\['{1}.+?'\]")
                Dim lstFoldersInRows As New List(Of String)
                For Each ma As Match In findFoldersInRows.Matches(content)
                    Dim val As String = ma.Value.Replace("folder:['", String.Empty).Replace("']", String.Empty)
                    Try
                        lstFoldersInRows.Add(val)
                        ' Only the last path segment goes into the IntelliSense list. If the entry
                        ' cannot be handled, it is removed from the solution file instead.
                        AddFolderToIntelliSenseDir(Path.GetFileName(val))
                    Catch ex As Exception
                        DeleteFolderFromSolution(val)
                    End Try
                Next
                treeView.PathSeparator = "\"
                ' Folders are placed before files, so file nodes attach under the folder nodes
                ' already built.
                PopulateTreeView(treeView, lstFoldersInRows, "\"c)

                Dim findFilesInRows As New Regex("(file:)\['{1}.+?'\]")
                Dim lstFilesInRows As New List(Of String)
                For Each ma As Match In findFilesInRows.Matches(content)
                    Dim val As String = ma.Value.Replace("file:['", String.Empty).Replace("']", String.Empty)
                    Try
                        lstFilesInRows.Add(val)
                        AddFileToIntelliSenseDoc(Path.GetFileName(val))
                    Catch ex As Exception
                        DeleteFileFromSolution(val)
                    End Try
                Next
                treeView.PathSeparator = "\"
                ' The same separator is set again before the file pass, so file paths split the
                ' same way as folder paths.
                PopulateTreeView(treeView, lstFilesInRows, "\"c)

                ' Reached only when no step above threw.
                ProjectPaths.Paths.SetSolutionData(scsVersion, sslVersion, solutionName)
            End Sub

            ''' <summary>
            ''' Each node's key is its accumulated path plus a trailing separator. Example:
            ''' "Site\style\main.css" uses keys "Site\", "Site\style\" and "Site\style\main.css\".
            ''' Find searches the whole tree, so paths sharing a prefix reuse the same nodes.
            ''' </summary>
            Public Shared Sub PopulateTreeView(treeView As AdvancedTreeView, paths As IEnumerable(Of String), pathSeparator As Char)
                Dim previousNode As TreeNode = Nothing
                Dim accumulatedPath As String
                For Each path As String In paths
                    accumulatedPath = String.Empty
                    ' Reset for each path so that its first segment is looked up or added at the
                    ' root.
                    previousNode = Nothing
                    For Each segment As String In path.Split(pathSeparator)
                        accumulatedPath &= segment & pathSeparator
                        Dim foundNodes() As TreeNode = treeView.Nodes.Find(accumulatedPath, searchAllChildren:=True)
                        If foundNodes.Length = 0 Then
                            If previousNode Is Nothing Then
                                previousNode = treeView.Nodes.Add(accumulatedPath, segment)
                            Else
                                previousNode = previousNode.Nodes.Add(accumulatedPath, segment)
                            End If
                        Else
                            previousNode = foundNodes(0)
                        End If
                    Next
                Next
            End Sub

            ''' <summary>
            ''' Each of the twelve markers must appear at least once; their order is not checked.
            ''' The parentheses are only groups, so the literal text sought is, e.g., "#scs-data".
            ''' ReadAllText is outside the Try, so a missing file throws to the caller.
            ''' </summary>
            Public Shared Function checkSolutionIntegrity(ByVal sPath As String) As Boolean
                Dim content As String = File.ReadAllText(sPath)
                Dim patterns As New List(Of String) From {"#(scs-data)", "#(end scs-data)", "#(project-data)", "#(end project-data)", "#(project-folders)",
                    "#(end project-folders)", "#(project-files)", "#(end project-files)", "#(project-options)", "#(end project-options)", "#(opened-tabs)",
                    "#(end opened-tabs)"}
                Try
                    For Each p As String In patterns
                        Dim rx As New Regex(p, RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
                        Dim lst As MatchCollection = rx.Matches(content)
                        If lst.Count <= 0 Then
                            Return False
                        End If
                    Next
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                    Return False
                End Try
                Return True
            End Function

            ''' <summary>
            ''' Within each section, runs of two or more CR/LF characters become one newline. This
            ''' removes the blank lines left where entries were replaced with nothing. A section
            ''' with a '#' between its markers does not match [^#] and stays as it is.
            ''' </summary>
            Public Shared Sub fixSolutionData(ByVal sPath As String)
                Dim content As String = File.ReadAllText(sPath)
                Try
                    Dim patterns As New List(Of String) From {"#(scs-data)[^#]*?#(end scs-data)", "#(project-data)[^#]*?#(end project-data)", "#(project-folders)[^#]*?#(end project-folders)",
                        "#(project-files)[^#]*?#(end project-files)", "#(project-options)[^#]*?#(end project-options)", "#(opened-tabs)[^#]*?#(end opened-tabs)"}
                    For Each p As String In patterns
                        Dim rx As New Regex(p, RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

                        For Each ma As Match In rx.Matches(content)
                            Dim rowsExp As String = "[\r\n]{2,}"
                            Dim newSection As String = Regex.Replace(ma.Value, rowsExp, Environment.NewLine)
                            ' Replaces every copy of the section text in content, not only this
                            ' match's position.
                            content = content.Replace(ma.Value, newSection)
                        Next
                    Next
                    Dim sw As StreamWriter = File.CreateText(sPath)
                    sw.Write(content)
                    sw.Close()
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End Sub

            ''' <summary>
            ''' Adds the name once; comparison is case-sensitive.
            ''' </summary>
            Public Shared Sub AddFolderToIntelliSenseDir(ByVal folderName As String)
                For Each d As String In Widgets.IntelliSense.directories
                    If d = folderName Then
                        Return
                    End If
                Next
                Widgets.IntelliSense.directories.Add(folderName)
            End Sub

            ''' <summary>
            ''' Names without a listed extension are ignored; the extension check is case-sensitive.
            ''' </summary>
            Public Shared Sub AddFileToIntelliSenseDoc(ByVal fileName As String)
                Dim fileExt As String = Path.GetExtension(fileName)
                Select Case fileExt
                    Case ".html", ".htm", ".css", ".js", ".php", ".xml", ".txt", ".rtf", ".svg", ".htaccess", ".gitattributes", ".gitignore", ".cs", ".vb"
                        For Each f As String In Widgets.IntelliSense.documents
                            If f = fileName Then
                                Return
                            End If
                        Next
                        Widgets.IntelliSense.documents.Add(fileName)
                End Select
            End Sub

            ''' <summary>
            ''' The name is removed only if the solution file on disk holds at most one folder entry
            ''' ending in it. Example: with "Site\img" and "Old\img" both listed, the count is 2 and
            ''' "img" stays.
            ''' </summary>
            Public Shared Sub RemoveFolderFromIntelliSenseDir(ByVal folderName As String)
                For Each d As String In Widgets.IntelliSense.directories
                    If d = folderName Then
                        If numberOfFoldersWithSameName(folderName) > 1 Then
                            Exit For
                        Else
                            ' The list is changed inside its own For Each, so the method returns
                            ' at once and never steps the enumerator again.
                            Widgets.IntelliSense.directories.Remove(d)
                            Return
                        End If
                    End If
                Next
            End Sub

            Public Shared Sub RemoveFileFromIntelliSenseDoc(ByVal fileName As String)
                Dim fileExt As String = Path.GetExtension(fileName)
                Select Case fileExt
                    Case ".html", ".htm", ".css", ".js", ".php", ".xml", ".txt", ".rtf", ".svg", ".htaccess", ".gitattributes", ".gitignore", ".cs", ".vb"
                        For Each f As String In Widgets.IntelliSense.documents
                            If f = fileName Then
                                If numberOfFilesWithSameName(fileName) > 1 Then
                                    Exit For
                                Else
                                    Widgets.IntelliSense.documents.Remove(f)
                                    Return
                                End If
                            End If
                        Next
                End Select
            End Sub

            ''' <summary>
            ''' Counts folder entries whose last segment equals folderName, reading the file at
            ''' Paths.SolutionPath as it is on disk at call time.
            ''' </summary>
            Public Shared Function numberOfFoldersWithSameName(ByVal folderName As String) As Integer
                Dim dirExp As Regex
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim counter As Integer = 0

                dirExp = New Regex("(folder:)\['{1}.+?'\]")
                For Each r As Match In dirExp.Matches(content)
                    Dim dirName As String = Path.GetFileName(r.Value.Replace("folder:['", String.Empty).Replace("']", String.Empty))
                    If dirName = folderName Then
                        counter += 1
                    End If

                Next

                Return counter
            End Function

            Public Shared Function numberOfFilesWithSameName(ByVal fileName As String) As Integer
                Dim fileExp As Regex
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim counter As Integer = 0

                fileExp = New Regex("(file:)\['{1}.+?'\]")
                For Each r As Match In fileExp.Matches(content)
                    Dim tmpFileName As String = Path.GetFileName(r.Value.Replace("file:['", String.Empty).Replace("']", String.Empty))
                    If tmpFileName = fileName Then
                        counter += 1
                    End If
                Next

                Return counter
            End Function

            Public Shared Sub AddNewFolderToSolution(ByVal rootDir As String, ByVal folderName As String)
                AddFolderToIntelliSenseDir(folderName)
                Widgets.IntelliSense.Menu.UpdateAutocompleteMenu()

                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                ' The new entry goes just before the "#end project-folders" marker. An identical
                ' entry is not added twice, and if the marker is absent the text is left
                ' unchanged. The file is rewritten either way.
                Dim newFolder As String = "folder:['" & rootDir & "\" & folderName & "']"
                If Not content.Contains(newFolder) Then
                    content = content.Replace("#end project-folders", newFolder & Environment.NewLine & "#end project-folders")
                End If
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
            End Sub

            Public Shared Sub AddNewFileToSolution(ByVal rootDir As String, ByVal fileName As String)
                AddFileToIntelliSenseDoc(fileName)
                Widgets.IntelliSense.Menu.UpdateAutocompleteMenu()

                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                ' Unlike folders, no duplicate check is done before inserting before "#end
                ' project-files".
                Dim newFile As String = "file:['" & rootDir & "\" & fileName & "']"
                content = content.Replace("#end project-files", newFile & Environment.NewLine & "#end project-files")
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
            End Sub

            Public Shared Sub AddOpenedTabReferenceToSolution(ByVal treePath As String)
                ' Only supported extensions get a tab entry, inserted before "#end opened-tabs".
                If isSupportedTab(Path.GetExtension(treePath)) Then
                    Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                    Dim tabToAdd As String = "tab:['" & treePath & "']"
                    content = content.Replace("#end opened-tabs", tabToAdd & Environment.NewLine & "#end opened-tabs")
                    Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                    sw.Write(content)
                    sw.Close()
                End If
            End Sub

            Public Shared Function isSupportedTab(ByVal fileExtension As String) As Boolean
                ' The extension must be one of the list, in any case.
                Return {".html", ".htm", ".css", ".js", ".php", ".xml", ".txt", ".rtf", ".svg", ".htaccess", ".gitattributes", ".gitignore", ".cs", ".vb", ".scres"}.Contains(fileExtension.ToLower)
            End Function

            ''' <summary>
            ''' The folder's own entry and every folder and file entry under it get newFolderPath in
            ''' place of their leading oldFolderPath, which also moves the paths of nested items.
            ''' content.Replace changes every identical copy of an entry at once.
            ''' </summary>
            Public Shared Sub RenameFolderInSolution(ByVal oldFolderPath As String, ByVal newFolderPath As String)
                ' The IntelliSense swap runs before the file is edited, so the removal count still
                ' includes the entry being renamed.
                Dim oldFolderName As String = Path.GetFileName(oldFolderPath)
                Dim newFolderName As String = Path.GetFileName(newFolderPath)
                RemoveFolderFromIntelliSenseDir(oldFolderName)
                AddFolderToIntelliSenseDir(newFolderName)
                Widgets.IntelliSense.Menu.UpdateAutocompleteMenu()

                Dim dirExp, fileExp As Regex
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                dirExp = New Regex("(folder:)\['{1}.+?'\]")
                For Each m As Match In dirExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("folder:['", String.Empty).Replace("']", String.Empty)
                    If IsInFolder(entryPath, oldFolderPath) Then
                        ' The remainder after oldFolderPath is kept. Example: renaming "Site\img"
                        ' to "Site\pics" turns "Site\img\a.png" into "Site\pics\a.png" but leaves
                        ' "Site\imgs" alone.
                        Dim newEntry As String = "folder:['" & newFolderPath & entryPath.Substring(oldFolderPath.Length) & "']"
                        content = content.Replace(m.Value, newEntry)
                    End If
                Next
                fileExp = New Regex("(file:)\['{1}.+?'\]")
                For Each m As Match In fileExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("file:['", String.Empty).Replace("']", String.Empty)
                    If IsInFolder(entryPath, oldFolderPath) Then
                        Dim newEntry As String = "file:['" & newFolderPath & entryPath.Substring(oldFolderPath.Length) & "']"
                        content = content.Replace(m.Value, newEntry)
                    End If
                Next
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
                ' Runs after the write because it rereads the solution file from disk.
                RenameOpenedTabReferenceInSolution(oldFolderPath, newFolderPath, False)
            End Sub

            Public Shared Sub RenameFileInSolution(ByVal oldFilePath As String, ByVal newFilePath As String)
                Dim oldFileName As String = Path.GetFileName(oldFilePath)
                Dim newFileName As String = Path.GetFileName(newFilePath)
                RemoveFileFromIntelliSenseDoc(oldFileName)
                AddFileToIntelliSenseDoc(newFileName)
                Widgets.IntelliSense.Menu.UpdateAutocompleteMenu()

                Dim fileExp As Regex
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                fileExp = New Regex("(file:)\['{1}.+?'\]")
                ' IntelliSense takes only the bare names, while the entry match below uses the
                ' full path.
                For Each m As Match In fileExp.Matches(content)
                    ' Only the first file entry that equals oldFilePath is changed.
                    If m.Value = "file:['" & oldFilePath & "']" Then
                        Dim newEntry As String = "file:['" & newFilePath & "']"
                        content = content.Replace(m.Value, newEntry)
                        Exit For
                    End If
                Next
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
                ' Runs after the write with isFile True, so only the exact tab entry is renamed.
                RenameOpenedTabReferenceInSolution(oldFilePath, newFilePath, True)
            End Sub

            ''' <summary>
            ''' The folder's own entry and every folder, file and tab entry under it are removed, so
            ''' nested content goes with the folder.
            ''' </summary>
            Public Shared Sub DeleteFolderFromSolution(ByVal treePath As String)
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim dirExp As New Regex("(folder:)\['{1}.+?'\]")
                For Each m As Match In dirExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("folder:['", String.Empty).Replace("']", String.Empty)
                    If IsInFolder(entryPath, treePath) Then
                        ' Replacing with nothing leaves an empty line; the fixSolutionData call at
                        ' the end collapses it.
                        content = content.Replace(m.Value, String.Empty)
                        ' The file on disk is not yet written, so the name count still includes
                        ' entries being deleted in this pass.
                        RemoveFolderFromIntelliSenseDir(Path.GetFileName(entryPath))
                    End If
                Next
                Dim fileExp As New Regex("(file:)\['{1}.+?'\]")
                For Each m As Match In fileExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("file:['", String.Empty).Replace("']", String.Empty)
                    If IsInFolder(entryPath, treePath) Then
                        content = content.Replace(m.Value, String.Empty)
                        RemoveFileFromIntelliSenseDoc(Path.GetFileName(entryPath))
                    End If
                Next
                Widgets.IntelliSense.Menu.UpdateAutocompleteMenu()
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
                ' Tabs are removed after the write because that method rereads the file; it also
                ' runs fixSolutionData itself.
                DeleteOpenedTabReferenceFromSolution(treePath, False)
                fixSolutionData(ProjectPaths.Paths.SolutionPath)
            End Sub

            ''' <summary>
            ''' Removes only the first file entry exactly equal to treePath, then its tab, then
            ''' collapses blank lines.
            ''' </summary>
            Public Shared Sub DeleteFileFromSolution(ByVal treePath As String)
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim fileExp As New Regex("(file:)\['{1}.+?'\]")
                For Each m As Match In fileExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("file:['", String.Empty).Replace("']", String.Empty)
                    If entryPath = treePath Then
                        content = content.Replace(m.Value, String.Empty)
                        RemoveFileFromIntelliSenseDoc(Path.GetFileName(entryPath))
                        Exit For
                    End If
                Next
                Widgets.IntelliSense.Menu.UpdateAutocompleteMenu()
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
                DeleteOpenedTabReferenceFromSolution(treePath, True)
                fixSolutionData(ProjectPaths.Paths.SolutionPath)
            End Sub

            ''' <summary>
            ''' With isFile, only the first exact match is removed. Otherwise every tab under the
            ''' folder goes, using IsInFolder.
            ''' </summary>
            Public Shared Sub DeleteOpenedTabReferenceFromSolution(ByVal treePath As String, ByVal isFile As Boolean)
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim tabExp As New Regex("(tab:)\['{1}.+?'\]")
                For Each m As Match In tabExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("tab:['", String.Empty).Replace("']", String.Empty)
                    If isFile Then
                        If entryPath = treePath Then
                            content = content.Replace(m.Value, String.Empty)
                            Exit For
                        End If
                    Else
                        If IsInFolder(entryPath, treePath) Then
                            content = content.Replace(m.Value, String.Empty)
                        End If
                    End If
                Next
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
                fixSolutionData(ProjectPaths.Paths.SolutionPath)
            End Sub

            ''' <summary>
            ''' The tail after oldPath is kept. Example: tab "Site\img\a.png", oldPath "Site\img"
            ''' and newPath "Site\pics" give "Site\pics\a.png". For a file the tail is empty.
            ''' </summary>
            Public Shared Sub RenameOpenedTabReferenceInSolution(ByVal oldPath As String, ByVal newPath As String, ByVal isFile As Boolean)
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim tabsExp As New Regex("(tab:)\['{1}.+?'\]")
                For Each m As Match In tabsExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("tab:['", String.Empty).Replace("']", String.Empty)
                    If If(isFile, entryPath = oldPath, IsInFolder(entryPath, oldPath)) Then
                        Dim newEntry As String = "tab:['" & newPath & entryPath.Substring(oldPath.Length) & "']"
                        content = content.Replace(m.Value, newEntry)
                        If isFile Then
                            Exit For
                        End If
                    End If
                Next
                Dim sw As StreamWriter = File.CreateText(ProjectPaths.Paths.SolutionPath)
                sw.Write(content)
                sw.Close()
            End Sub

            Public Shared Function IsFolderInTheSolution(ByVal folderPath As String) As Boolean
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim dirExp As New Regex("(folder:)\['{1}.+?'\]")
                For Each m As Match In dirExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("folder:['", String.Empty).Replace("']", String.Empty)
                    ' This is an exact path match, unlike folder delete and rename, which also act
                    ' on the entries under the path.
                    If entryPath = folderPath Then
                        Return True
                    End If
                Next
                Return False
            End Function

            ''' <summary>
            ''' True when path is folderPath itself or lies under it: "Site\pics" is not under "Site\pic".
            ''' </summary>
            Public Shared Function IsInFolder(ByVal path As String, ByVal folderPath As String) As Boolean
                ' Ordinal comparison, so case must match exactly.
                Return path = folderPath OrElse path.StartsWith(folderPath & "\", StringComparison.Ordinal)
            End Function

            ''' <summary>
            ''' Exact, case-sensitive path match against file entries only.
            ''' </summary>
            Public Shared Function IsFileInTheSolution(ByVal filePath As String) As Boolean
                Dim content As String = File.ReadAllText(ProjectPaths.Paths.SolutionPath)
                Dim filesExp As New Regex("(file:)\['{1}.+?'\]")
                For Each m As Match In filesExp.Matches(content)
                    Dim entryPath As String = m.Value.Replace("file:['", String.Empty).Replace("']", String.Empty)
                    If entryPath = filePath Then
                        Return True
                    End If
                Next
                Return False
            End Function

        End Class
    End Class

    Public Class Software
        ''' <summary>
        ''' Every file listed here must exist in the application folder.
        ''' </summary>
        Private Shared ReadOnly externalDlls() As String = {"MultiTabStrip.dll", "SettingsManager.dll", "StarLib.dll", "TellaZo.exe", "StarlyCode_tools.dll",
            "PrivoTix.dll", "StarlyIDEtools.dll", "HtmlAgilityPack.dll", "NUglify.dll"}
        ''' <summary>
        ''' Returns False at the first missing file, and True only when all listed files are found.
        ''' </summary>
        Public Shared Function areAllDllsPresents(ByVal appPath As String) As Boolean
            For Each d In externalDlls
                Dim path As String = IO.Path.Combine(appPath, d)
                If Not File.Exists(path) Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class
End Class
