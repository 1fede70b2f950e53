Imports System.IO
Imports System.Text.RegularExpressions
Imports SettingsManager.My.Resources

''' <summary>
''' This class is shared-only. Sections are marked by lines such as #settings and #end settings,
''' values as *key: "value";, and list entries as path:['...'] or saved-lay:['name', with:...]. Each
''' write reads the whole file, edits the text and writes it all back.
''' </summary>
Public Class Settings
    ''' <summary>
    ''' This is set only by CheckAndCreateSettingsFile. Every other member reads or writes this
    ''' path, so that method must run first.
    ''' </summary>
    Public Shared SettingsPath As String 'Preference file path
    Public Shared AgreementAccepted As Boolean 'If user accepted the aggreement

    ''' <summary>
    ''' These fields are filled by SetSettingsInVariables. Assigning them does not change the file,
    ''' and SetSettingValue writes the file without updating them.
    ''' </summary>
    Public Shared SaveAuto As Boolean 'If in options the save automatically checkbox is checked
    Public Shared IdeMaximized As Boolean 'If in options the ide maximized checkbox is checked
    Public Shared DarkTheme As Boolean 'If in options the dark theme checkbox is checked
    Public Shared UseWebServer As Boolean 'If in options the use web server checkbox is checked
    Public Shared ViewLongMenu As Boolean 'If in options the long menu checkbox is checked
    Public Shared ViewBottomView As Boolean 'If in options the bottom view checkbox is checked

    Public Shared UserName As String 'The user name
    Public Shared UserSurname As String 'The user surname
    Public Shared CompanyName As String 'The user company name
    Public Shared UseMode As String 'The user use mode personal or company
    Public Shared UserCountry As String 'The user country
    Public Shared UserLanguage As String 'The user language

    Public Shared Culture As String
    Public Shared UICulture As String

    Public Shared DefaultFolder As String 'The user default folder path
    Public Shared SoftwareDocumentFolder As String 'The user software document folder
    Public Shared LocalhostDir As String 'The web server default folder path
    Public Shared LocalhostPort As String 'The web server port
    Public Shared LocalhostAddress As String 'The web server address

    ''' <summary>
    ''' These are read with GetSettingPropertyInt, so a non-integer value in the file throws during
    ''' the load.
    ''' </summary>
    Public Shared IdeLastWidth As Integer 'The last ide dimensions width
    Public Shared IdeLastHeight As Integer 'The last ide dimensions height

    ''' <summary>
    ''' Checks the setting file integrity and regenerates it in case it is invalid
    ''' </summary>
    ''' <param name="deleteSettingsFile">Specifies whether the settings file should be regenerated</param>
    ''' <param name="scsVersion">Specifies the current SCS version</param>
    ''' <param name="sslVersion">Specifies the curren SSL version</param>
    Public Shared Sub CheckAndCreateSettingsFile(deleteSettingsFile As Boolean, scsVersion As String, sslVersion As String)
        'Get user profile settings folder path 
        Dim SettingsFolderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Garleno", "NorviVex Studio\")

        'Check whether the folder exists inside the user profile settings folder
        If Directory.Exists(SettingsFolderPath) = False Then
            'The folder does not exists, so create it
            Directory.CreateDirectory(SettingsFolderPath)
        End If

        'Combine settings folder path with settings file
        Dim ThisSettingsPath As String = Path.Combine(SettingsFolderPath, "Settings.scres")

        'Set settings
        SettingsPath = ThisSettingsPath

        'Check whether the preference file exists inside the preference folder or user profile settings folder
        If Not File.Exists(ThisSettingsPath) Or deleteSettingsFile = True Then
            'Check if it was requested to delete the preference file before its creation
            If deleteSettingsFile Then
                'The preference file is deleted regardless of whether it exists or not
                File.Delete(ThisSettingsPath)
            End If

            'Get default preference file from the resource folder inside app base directory
            ' and read the default settings file
            Dim SettingsText As String = File.ReadAllText(Path.Combine(AppContext.BaseDirectory, "Resx\Settings.scres"))

            'Fix settings and create the preference file
            ' then upate settings
            SettingsText = SettingsText.Replace("%scs_version%", scsVersion).
                                        Replace("%ssl_version%", sslVersion)
            ' The template must exist under Resx in the app base directory. If the read above
            ' throws, nothing is written here. When deleteSettingsFile is set, the old file is
            ' already gone by then.
            Dim writer As StreamWriter = File.CreateText(ThisSettingsPath)
            writer.Write(SettingsText)
            writer.Close()
        End If

        '***************************************
        'Check and realign settings file content 
        SearchSettings(ThisSettingsPath, scsVersion, sslVersion) 'Search settings then save them
    End Sub

    'Get and save settings between strings *settingkey:settvalue;
    Public Shared Sub SearchSettings(settingsPath As String, scsVersion As String, sslVersion As String)
        'Get settings file content
        Dim SettingsText As String = File.ReadAllText(settingsPath)

        'Set settings variables
        SetSettingsInVariables()

        'Check settings file integrity
        If checkSettingsIntegrity(SettingsText) = False Then
            'Settings file is invalid, so rebuild it
            CheckAndCreateSettingsFile(True, scsVersion, sslVersion)
        End If

        'Fix settings data
        fixSettingsData(settingsPath)
    End Sub

    ''' <summary>
    ''' Gets and sets the settings in variables from the settings file
    ''' </summary>
    Public Shared Sub SetSettingsInVariables()
        ' This runs in SearchSettings before the marker check. Each getter throws when its key is
        ' missing, so a missing key stops the load here, and the fields after it keep their
        ' previous values.
        Dim SettingsText As String = File.ReadAllText(SettingsPath) 'Read Settings file

        'Settings variable assignment
        AgreementAccepted = GetSettingPropertyBoolean(SettingsText, "agreement_accepted") 'Get aggrement accepted status

        UserName = GetSettingPropertyString(SettingsText, "user_name") 'Get user name
        UserSurname = GetSettingPropertyString(SettingsText, "user_surname") 'Get user surname
        CompanyName = GetSettingPropertyString(SettingsText, "company_name") 'Get company name
        UseMode = GetSettingPropertyString(SettingsText, "use_mode") 'Get usemode
        UserCountry = GetSettingPropertyString(SettingsText, "user_country") 'Get user country
        UserLanguage = GetSettingPropertyString(SettingsText, "user_language") 'Get user language

        Culture = GetSettingPropertyString(SettingsText, "culture")
        UICulture = GetSettingPropertyString(SettingsText, "ui_culture")

        DefaultFolder = GetSettingPropertyString(SettingsText, "default_folder") 'Get default folder

        SaveAuto = GetSettingPropertyBoolean(SettingsText, "save_auto") 'Get save auto
        IdeLastWidth = GetSettingPropertyInt(SettingsText, "ide_last_width") 'Get ide last width
        IdeLastHeight = GetSettingPropertyInt(SettingsText, "ide_last_height") 'Get ide last height
        IdeMaximized = GetSettingPropertyBoolean(SettingsText, "ide_maximized") 'Get ide_maximized
        DarkTheme = GetSettingPropertyBoolean(SettingsText, "dark_theme") 'Get dark_theme
        UseWebServer = GetSettingPropertyBoolean(SettingsText, "use_web_server") 'Get use_web_server

        LocalhostDir = GetSettingPropertyString(SettingsText, "localhost_dir") 'Get localhost_dir
        LocalhostPort = GetSettingPropertyString(SettingsText, "localhost_port") 'Get localhost_port
        LocalhostAddress = GetSettingPropertyString(SettingsText, "localhost_address") 'Get localhost_address

        ViewLongMenu = GetSettingPropertyBoolean(SettingsText, "view_longmenu") 'Get view long_menu
        ViewBottomView = GetSettingPropertyBoolean(SettingsText, "view_bottomview") 'Get view bottom_view
    End Sub

    '''<summary>
    ''' Gets a string property from the settings text
    ''' Settings text is structured like this:
    ''' -->  *(varProperty)=(varValue);
    ''' Key is *(varProperty);
    ''' Value is (varValue);
    '''</summary>
    '''<param name="settingsText">Rappresents the file content</param>
    '''<param name="varProperty">Represents the property to search in the set. It corresponds to the (varProperty) of the documentation</param>
    '''<returns>The method returns a method which corresponds to the (varValue) variable of the documentation</returns>
    Public Shared Function GetSettingPropertyString(settingsText As String, varProperty As String) As String
        'Declare settProperty begin and end RegEx patterns
        Dim propBegin As String = "\*(.+?): ?" & ControlChars.Quote
        ' Together with propBegin this strips the key and both quotes. For example, *user_name:
        ' "Ann"; becomes Ann. The value must be quoted and on the same line as its key, and it
        ' ends at the first ';'. Only the first entry for a key is used, and the key is matched in
        ' any case.
        Dim propEnd As String = ControlChars.Quote & " ?;"

        'Initialize RegEx
        Dim regex As Regex

        'Construct the RegEx
        regex = New Regex("\*(" & varProperty & "):(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

        'Instantiate Matches
        Dim matches As MatchCollection

        'Get Matches
        matches = regex.Matches(settingsText)

        'Perform control and get string
        If matches.Count > 0 Then
            'Variable exists can exctract value:

            'Get Matched string
            Dim matchedString As String = matches(0).Value

            'Remove key and remove value begin and end, and return the string
            Return Regex.Replace(Regex.Replace(matchedString, propBegin, String.Empty), propEnd, String.Empty)
        Else
            ' A key with no *key:value; entry is reported with the altered-file message instead of
            ' a default value.
            Throw New Exception(AppResources.error_solution_alterated)
        End If
    End Function

    '''<summary>
    ''' Gets a boolean property from the settings text
    ''' Settings text is structured like this:
    ''' -->  *(varProperty)=(varValue);
    ''' Key is *(varProperty);
    ''' Value is (varValue);
    '''</summary>
    '''<param name="settingsText">Rappresents the file content</param>
    '''<param name="varProperty">Represents the property to search in the set. It corresponds to the (varProperty) of the documentation</param>
    '''<returns>The method returns a method which corresponds to the (varValue) variable of the documentation</returns>
    Public Shared Function GetSettingPropertyBoolean(settingsText As String, varProperty As String) As Boolean
        'Declare settProperty begin and end RegEx patterns
        Dim propBegin As String = "\*(.+?): ?" & ControlChars.Quote
        ' Convert.ToBoolean accepts only True or False, in any letter case. Anything else left
        ' after stripping, including an unquoted entry such as *save_auto:true; that keeps its
        ' key, throws FormatException.
        Dim propEnd As String = ControlChars.Quote & " ?;"

        'Initialize RegEx
        Dim regex As Regex

        'Construct the RegEx
        regex = New Regex("\*(" & varProperty & "):(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

        'Instantiate Matches
        Dim matches As MatchCollection

        'Get Matches
        matches = regex.Matches(settingsText)

        'Perform control and get string
        If matches.Count > 0 Then
            'Variable exists can exctract value:

            'Get Matched string
            Dim matchedString As String = matches(0).Value

            'Remove key and remove value begin and end, and return the boolean
            Return Convert.ToBoolean(Regex.Replace(Regex.Replace(matchedString, propBegin, String.Empty), propEnd, String.Empty))
        Else
            Throw New Exception(AppResources.error_solution_alterated)
        End If
    End Function

    '''<summary>
    ''' Gets a int32 property from the settings text
    ''' Settings text is structured like this:
    ''' -->  *(varProperty)=(varValue);
    ''' Key is *(varProperty);
    ''' Value is (varValue);
    '''</summary>
    '''<param name="settingsText">Rappresents the file content</param>
    '''<param name="varProperty">Represents the property to search in the set. It corresponds to the (varProperty) of the documentation</param>
    '''<returns>The method returns a method which corresponds to the (varValue) variable of the documentation</returns>
    Public Shared Function GetSettingPropertyInt(settingsText As String, varProperty As String) As Integer
        'Declare settProperty begin and end RegEx patterns
        Dim propBegin As String = "\*(.+?): ?" & ControlChars.Quote
        ' For example, *ide_last_width: "1280"; gives 1280. Text that is not an integer throws
        ' FormatException, and a value outside the Int32 range throws OverflowException.
        Dim propEnd As String = ControlChars.Quote & " ?;"

        'Initialize RegEx
        Dim regex As Regex

        'Construct the RegEx
        regex = New Regex("\*(" & varProperty & "):(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

        'Instantiate Matches
        Dim matches As MatchCollection

        'Get Matches
        matches = regex.Matches(settingsText)

        'Perform control and get string
        If matches.Count > 0 Then
            'Variable exists can exctract value:

            'Get Matched string
            Dim matchedString As String = matches(0).Value

            'Remove key and remove value begin and end, and return the integer
            Return Convert.ToInt32(Regex.Replace(Regex.Replace(matchedString, propBegin, String.Empty), propEnd, String.Empty))
        Else
            Throw New Exception(AppResources.error_solution_alterated)
        End If
    End Function

    ''' <summary>
    ''' Set the value in settings
    ''' </summary>
    ''' <param name="settProperty">The property key</param>
    ''' <param name="settValue">The value to set</param>
    Public Shared Sub SetSettingValue(settProperty As String, settValue As String)
        '' Get actual settings file
        Dim SettingsText As String = File.ReadAllText(SettingsPath) 'Read Settings file


        'Initialize RegEx
        Dim regex As Regex

        'Construct the RegEx
        regex = New Regex("\*(" & settProperty & "):(.+?);", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

        'Instantiate Matches
        Dim matches As MatchCollection

        'Get Matches
        matches = regex.Matches(SettingsText)

        'Perform control and get string
        If matches.Count > 0 Then
            'Variable exists can replace value in settings then

            'Get Matched string
            Dim matchedString As String = matches(0).Value

            'Create the key/value on settings file format
            Dim settKeyValue As String = "*" & settProperty & ": " & ControlChars.Quote & settValue & ControlChars.Quote & ";"

            'Replace the old settings key/value with the new ones
            SettingsText = SettingsText.Replace(matchedString, settKeyValue)
        Else
            ' When the key is missing, the exception is thrown before the write below, so the file
            ' is left unchanged.
            Throw New Exception(AppResources.error_solution_alterated)
        End If

        ' The entry is rewritten as *key: "value"; using the key as passed in, and every identical
        ' copy of the old entry text is replaced. A value containing ';' would not read back
        ' intact, because the reader stops at the first ';'.
        Dim writer As StreamWriter = File.CreateText(SettingsPath)
        writer.Write(SettingsText)
        writer.Close()

    End Sub

    ''' <summary>
    ''' Checks the settings text integrity
    ''' </summary>
    ''' <param name="settingsText">Rappresents the file content</param>
    ''' <returns>The result of the check</returns>
    Public Shared Function checkSettingsIntegrity(settingsText As String) As Boolean
        'Create search list
        Dim searchList() As String = {"#(global_scs-data)", "#(end global_scs-data)",
                                      "#(settings)", "#(end settings)",
                                      "#(recent-projects)", "#(end recent-projects)",
                                      "#(ide-options)", "#(end ide-options)"
                                     }

        Try
            'Loop into the search list
            For Each item In searchList

                'Initialize RegEx
                Dim regex As Regex

                'Instantiate Matches
                Dim matches As MatchCollection

                'Control if Setting text contains item
                regex = New Regex(item, RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
                ' The parentheses in these patterns only group and do not match text, so "#(end
                ' settings)" finds the plain marker #end settings in the file. IgnoreCase lets any
                ' letter case pass.
                matches = regex.Matches(settingsText)

                'Control here
                If matches.Count <= 0 Then
                    ' Returning False makes SearchSettings delete the file, rebuild it from the
                    ' template and check it again. The template must therefore contain all eight
                    ' markers.
                    Return False
                End If
            Next
        Catch ex As Exception
            ' A regex or read failure counts as an invalid file and leads to the same rebuild.
            Console.WriteLine(ex.Message)
            Return False
        End Try

        'If finished whole cicle then the settings are valid
        Return True
    End Function

    ''' <summary>
    ''' Fixes the settings data
    ''' </summary>
    ''' <param name="settingsPath">Specifies the settings file path</param>
    Public Shared Sub fixSettingsData(settingsPath As String)
        'Get settings file contents 
        Dim fileText As String = File.ReadAllText(settingsPath)

        'Expression to fix and delete empty lines
        Dim sectionRegex As Regex

        Try
            ' [^#]*? keeps each match inside one section. A section whose body contains a '#' does
            ' not match and is left as it is.
            For Each item As String In {"#(global_scs-data)[^#]*?#(end global_scs-data)",
                                          "#(settings)[^#]*?#(end settings)",
                                          "#(recent-projects)[^#]*?#(end recent-projects)",
                                            "#(ide-options)[^#]*?#(end ide-options)"}
                sectionRegex = New Regex(item, RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)
                For Each section As Match In sectionRegex.Matches(fileText)
                    'Construct sections found with empties
                    Dim checkStr As String = section.Value

                    'Fix empty lines
                    Dim fixRegex As String = "[\r\n]{2,}"
                    ' A CRLF pair is itself a run of two, so every line break in the section
                    ' becomes Environment.NewLine. For example, "\r\n\r\n\r\n" becomes one
                    ' newline, which removes the blank lines.
                    Dim fixStr As String = Regex.Replace(checkStr, fixRegex, Environment.NewLine)

                    'Set fixed Line
                    fileText = fileText.Replace(checkStr, fixStr)
                Next
            Next

            'Update file
            Dim writer As StreamWriter = File.CreateText(settingsPath)
            ' The whole file is rewritten even when no section changed.
            writer.Write(fileText)
            writer.Close()
        Catch ex As Exception
            ' Failures are only printed. If the error comes before CreateText, the file keeps its
            ' old content.
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gets the recent projects section from setting file
    ''' </summary>
    ''' <param name="settingsText">Specifies a string that rappresent the content of the file</param>
    ''' <returns>The result of the extraction</returns>
    Public Shared Function GetRecentProjectsSection(settingsText As String) As String
        'Construct the RegEx
        Dim regRecentPros As New Regex("#(recent-projects)[^#]*?#(end recent-projects)")

        ' Only the first section is used. Unlike checkSettingsIntegrity, this pattern is
        ' case-sensitive.
        For Each item As Match In regRecentPros.Matches(settingsText)
            Return item.Value
        Next

        ' Returns Nothing when the section is absent or its body contains a '#'.
        Return Nothing
    End Function

    ''' <summary>
    ''' Gets all recent projects from preference file
    ''' </summary>
    ''' <returns>The list of projects</returns>
    Public Shared Function GetAllRecentProjects() As List(Of String)
        'La lista che contiene le shortcut trovate
        Dim result As New List(Of String)

        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Get recent projects section
        Dim recentProjectsSection As String = GetRecentProjectsSection(fileText)

        'Set recent projects section if it was not found
        If recentProjectsSection Is Nothing Then
            ' With no section found, path entries anywhere in the file are listed.
            recentProjectsSection = fileText
        End If

        'Expression to get path line "path:['%path%']"
        Dim pathRegex As New Regex("(path:)\['{1}.+?'\]")

        ' Entries come back in file order. AddRecentProjectToSettingsFile inserts right after the
        ' opening marker, so the newest path comes first. A path ends at the first ']" pair of
        ' quote and bracket, written ']'.
        For Each path As Match In pathRegex.Matches(recentProjectsSection)
            'Get path from line
            Dim shortcutPath As String = path.Value.Replace("path:['", String.Empty).Replace("']", String.Empty)

            'Add path to list
            result.Add(shortcutPath)
        Next

        Return result
    End Function

    ''' <summary>
    ''' Gets the last opened sln project
    ''' </summary>
    ''' <returns>The sln path of the last opened project</returns>
    Public Shared Function GetLastOpenedRecentProjects() As String
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Get recent projects section 
        Dim recentProjectsSection As String = GetRecentProjectsSection(fileText)

        'Set recent projects section if it was not found
        If recentProjectsSection Is Nothing Then
            recentProjectsSection = fileText
        End If

        'Expression to get path line "path:['%path%']"
        Dim pathRegex As New Regex("(path:)\['{1}.+?'\]")

        ' The first entry is the most recently added one, because new entries go directly after
        ' the opening marker.
        For Each path As Match In pathRegex.Matches(recentProjectsSection)
            'Get path from line
            Dim shortcutPath As String = path.Value.Replace("path:['", String.Empty).Replace("']", String.Empty)

            'Return ref path
            Return shortcutPath
        Next

        ' Returns Nothing when there are no path entries.
        Return Nothing
    End Function

    ''' <summary>
    ''' Adds a recent project to settings file
    ''' </summary>
    ''' <param name="refPath">Specifies the path reference</param>
    Public Shared Sub AddRecentProjectToSettingsFile(refPath As String)
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Create new shortcut line 
        Dim projectLine As String = "path:['" & refPath & "']"

        'Insert shortcut line inside file
        fileText = fileText.Replace("#recent-projects", "#recent-projects" & Environment.NewLine & projectLine)

        'Update file
        Dim writer As StreamWriter = File.CreateText(SettingsPath)
        ' The new line goes directly after the literal, case-sensitive #recent-projects marker. If
        ' that text is absent, the file is written back unchanged. Duplicates are not checked
        ' here.
        writer.Write(fileText)
        writer.Close()
    End Sub

    ''' <summary>
    ''' Deletes a recent project from the preference file
    ''' </summary>
    ''' <param name="refPath">Specifies the path reference</param>
    Public Shared Sub DeleteRecentProjectFromSettingsFile(refPath As String)
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Get recent projects section
        Dim recentProjectsSection As String = GetRecentProjectsSection(fileText)

        'Set recent projects section if it was not found
        If recentProjectsSection Is Nothing Then
            recentProjectsSection = fileText
        End If

        'Expression to get path line "path:['%path%']"
        Dim pathRegex As New Regex("(path:)\['{1}.+?'\]")

        For Each path As Match In pathRegex.Matches(recentProjectsSection)
            'Get path from line
            Dim shortcutPath As String = path.Value.Replace("path:['", String.Empty).Replace("']", String.Empty)

            'Check if path is the right one
            If shortcutPath = refPath Then
                'Delete path and exit for
                fileText = fileText.Replace(path.Value, String.Empty)

                ' One pass is enough. The Replace above already removed every identical path line
                ' in the whole file, not only in the section.
                Exit For
            End If
        Next

        'Update preference file
        Dim writer As StreamWriter = File.CreateText(SettingsPath)
        ' Removing an entry leaves its line break behind. fixSettingsData below collapses the
        ' blank line in sections that contain no '#'.
        writer.Write(fileText)
        writer.Close()

        'Delete empty lines
        fixSettingsData(SettingsPath)
    End Sub

    ''' <summary>
    ''' Deletes all recent projects from preference file
    ''' </summary>
    Public Shared Sub DeleteAllRecentProjectsFromSettingsFile()
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Get recent project section
        Dim recentProjectsSection As String = GetRecentProjectsSection(fileText)

        'Set recent projects section if it was not found
        If recentProjectsSection Is Nothing Then
            ' When the fallback applies, every path entry in the whole file is removed.
            recentProjectsSection = fileText
        End If

        'Expression to get path line "path:['%path%']"
        Dim pathRegex As New Regex("(path:)\['{1}.+?'\]")

        For Each path As Match In pathRegex.Matches(recentProjectsSection)
            'Delete path
            fileText = fileText.Replace(path.Value, String.Empty)
        Next

        'Update preference file
        Dim writer As StreamWriter = File.CreateText(SettingsPath)
        writer.Write(fileText)
        writer.Close()

        'Delete empty lines
        fixSettingsData(SettingsPath)
    End Sub

    ''' <summary>
    ''' Update recent project on preference file
    ''' </summary>
    ''' <param name="path">Specifies the path of the project</param>
    Public Shared Sub UpdateRecentProjects(path As String)
        ' Deleting before adding matters. Delete removes every identical line, so adding first
        ' would also remove the new entry. Together the two steps move an existing path to the
        ' top.
        Try
            'Delete recent projects
            DeleteRecentProjectFromSettingsFile(path)

            'Add recent projects
            AddRecentProjectToSettingsFile(path)
        Catch ex As Exception
            ' Errors are only printed. If the delete succeeded and the add failed, the path is
            ' gone from the list.
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a new saved window layuot to settings
    ''' </summary>
    ''' <param name="savedLayText">Specifies the window lay text</param>
    Public Shared Sub AddNewSavedWindowLay(savedLayText As String)
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Insert shortcut line inside file
        fileText = fileText.Replace("#end ide-options", savedLayText & Environment.NewLine & "#end ide-options")

        'Update file
        Dim writer As StreamWriter = File.CreateText(SettingsPath)
        ' The layout is inserted before the literal, case-sensitive #end ide-options marker, so
        ' layouts stay in the order they were added. If the marker text is absent, nothing is
        ' added.
        writer.Write(fileText)
        writer.Close()
    End Sub

    ''' <summary>
    ''' Gets the ide options section from settings file
    ''' </summary>
    ''' <returns>The ide options section, or Nothing if it was not found</returns>
    Public Shared Function GetIDEOptionsRange() As String
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Construct the RegEx
        Dim regIdeOptions As New Regex("#(ide-options)[^#]*?#(end ide-options)")

        For Each item As Match In regIdeOptions.Matches(fileText)
            Return item.Value
        Next

        ' Returns Nothing when the section is absent or its body contains a '#'.
        Return Nothing
    End Function

    ''' <summary>
    ''' Gets the saved lay name avaible name
    ''' </summary>
    ''' <param name="SavedLayName">Specifies lay name</param>
    ''' <param name="OptionsText">Specifies the option text range</param>
    ''' <param name="startNumber">Specifies the start number</param>
    ''' <returns>Yhe result of the name and a number if the lay name matches another lay name</returns>
    Public Shared Function CheckSavedLayName(SavedLayName As String, OptionsText As String, startNumber As Integer) As String
        Dim SavNumb As Integer = startNumber 'Start number 

        'Check if the saved lay name matches
        Dim SavedLayNumbered As String = SavedLayName & SavNumb.ToString

        'Check if already exists the name in the optiontext
        Do While True
            ' A number is always appended, even when the bare name is free.
            SavedLayNumbered = SavedLayName & SavNumb.ToString 'Format the saved lay name with a number

            ' The closing quote in the search stops a match on a longer name. For example, with
            ' Layout1 and Layout2 stored, Layout with startNumber 1 returns Layout3, and Layout1
            ' does not count as taken just because Layout10 exists.
            If Not OptionsText.Contains("saved-lay:['" & SavedLayNumbered & "'") Then
                'The name is not present yet, so exit the loop
                Exit Do
            End If

            SavNumb += 1
        Loop

        'Return the available saved lay name
        Return SavedLayNumbered
    End Function

    ''' <summary>
    ''' Gets and returns a list of all saved window layouts in settings file
    ''' </summary>
    ''' <returns>Returns the list of all saied window layouts</returns>
    Public Shared Function GetAllSavedWindowLays() As List(Of String)
        'La lista che contiene le shortcut trovate
        Dim result As New List(Of String)

        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Expression to get saved lay options "saved-lay:['%saved-lay-name%', with:%saved-lay-options%]"
        Dim savedLayRegex As New Regex("(saved-lay:)\['{1}.+?',( with:)[^#]+?\]")

        ' An entry runs from saved-lay:[' to the first ']' after "', with:". The options may span
        ' lines but cannot contain ']' or '#'. For example, saved-lay:['Main', with:left=1] yields
        ' Main.
        For Each layText As Match In savedLayRegex.Matches(fileText)
            'Get saved lay text from file
            Dim thisSav As String = layText.Value

            'Expression to get Saved-lay definition line "saved-lay:['%saved-lay-name%', with:"
            Dim savedLayNameRegex As New Regex("(saved-lay:)\['{1}.+?',( with:)", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

            'Instantiate Matches
            Dim matches As MatchCollection

            'Get Matches
            matches = savedLayNameRegex.Matches(thisSav)

            If matches.Count > 0 Then
                'Saved lay definition is present so the saved lay can be readed

                'Get Matched string
                Dim matchedString As String = matches(0).Value

                'Create resulting string 
                Dim layName As String = matchedString.Replace("saved-lay:['", String.Empty).Replace("', with:", String.Empty)
                'Add name to result
                result.Add(layName)
            Else
                '  Saved lay definition is not present so the saved lay can not be readed and must be removed

                'Delete the saved lay from settings
                fileText = fileText.Replace(layText.Value, String.Empty)

                'Update preference file
                Dim writer As StreamWriter = File.CreateText(SettingsPath)
                writer.Write(fileText)
                writer.Close()

                'Delete empty lines
                fixSettingsData(SettingsPath)
            End If
        Next

        ' Names are returned in file order, which matches the 1-based index used by
        ' GetSavedWindowLayOptions.
        Return result
    End Function

    ''' <summary>
    ''' Gets a saved window lay readed from an integer index
    ''' </summary>
    ''' <param name="index">Specifies the index</param>
    ''' <returns>The saved window lay text, or Nothing if the index was not reached</returns>
    Public Shared Function GetSavedWindowLayOptions(index As Integer) As String

        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Expression to get saved lay options "saved-lay:['%saved-lay-name%', with:%saved-lay-options%]"
        Dim savedLayRegex As New Regex("(saved-lay:)\['{1}.+?',( with:)[^#]+?\]")

        'Get NProj Index
        Dim i As Integer = 0

        ' The index is 1-based because i is incremented before the comparison, so index 1 returns
        ' the first entry.
        For Each savedLayText As Match In savedLayRegex.Matches(fileText)
            'Increment Index
            i += 1

            'Control Index 
            If i = index Then
                'Index reached


                Return savedLayText.Value
            End If
        Next

        ' Returns Nothing for an index of zero or below, or past the last entry. A found entry is
        ' returned whole, with its saved-lay:[' prefix.
        Return Nothing
    End Function

    ''' <summary>
    ''' Checks whether a saved window lay already exists in settings
    ''' </summary>
    ''' <param name="newLayName">Specifies the name of the saved window lay</param>
    ''' <returns>The result of the computation</returns>
    Public Shared Function CheckIfLayNameExists(newLayName As String) As Boolean
        ' This reads the file again on each call and compares against the names as
        ' GetAllSavedWindowLays extracts them.
        For Each SavLay As String In GetAllSavedWindowLays()
            If SavLay = newLayName Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Renmes a saved window lay
    ''' </summary>
    ''' <param name="oldLayName">Specifies the old lay name</param>
    ''' <param name="newLayName">Specifies the new lay name</param>
    Public Shared Sub RenameSavedLayInSettings(oldLayName As String, newLayName As String)
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Expression to get saved lay options "saved-lay:['%saved-lay-name%', with:%saved-lay-options%]"
        Dim savedLayRegex As New Regex("(saved-lay:)\['{1}.+?',( with:)[^#]+?\]")

        ' The file is read only once, so later Replace calls work on this copy and the file is
        ' written once at the end.
        For Each savedLayText As Match In savedLayRegex.Matches(fileText)
            'Get saved lay text from file
            Dim thisSav As String = savedLayText.Value

            'Expression to get Saved-lay definition line "saved-lay:['%saved-lay-name%', with:"
            Dim savedLayNameRegex As New Regex("(saved-lay:)\['{1}.+?',( with:)", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

            'Instantiate Matches
            Dim matches As MatchCollection

            'Get Matches
            matches = savedLayNameRegex.Matches(thisSav)

            If matches.Count > 0 Then
                'Saved lay definition is present so the saved lay can be readed

                'Get Matched string
                Dim matchedString As String = matches(0).Value

                'Create resulting string 
                Dim result As String = matchedString.Replace("saved-lay:['", String.Empty).Replace("', with:", String.Empty)

                ' Only the entry whose extracted name equals oldLayName exactly is changed.
                If result = oldLayName Then
                    'Saved lay is the one that need to be renamed, so continue
                Else
                    'Check another saved lay in settings
                    Continue For
                End If

                'Replace old lay name in the entry's head and creates the new layout
                Dim thisNewSaveLay As String = thisSav.Replace(matchedString, "saved-lay:['" & newLayName & "', with:")

                'Replace old layout with the new layout in settings
                fileText = fileText.Replace(thisSav, thisNewSaveLay)

                ' Only the head's name was replaced; the options keep their keys. Identical copies
                ' of the entry elsewhere in the file were replaced as well.
                Exit For
            Else
                '  Saved lay definition is not present so the saved lay can not be readed and must be removed

                'Delete the saved lay from settings
                fileText = fileText.Replace(savedLayText.Value, String.Empty)
            End If
        Next

        'Update preference file
        Dim writer As StreamWriter = File.CreateText(SettingsPath)
        writer.Write(fileText)
        writer.Close()

        'Delete empty lines
        fixSettingsData(SettingsPath)
    End Sub

    ''' <summary>
    ''' Deletes a saved window lay
    ''' </summary>
    ''' <param name="layName">Specifies the layout name</param>
    Public Shared Sub DeleteSavedLayFromSettings(layName As String)
        'Get preference file contents 
        Dim fileText As String = File.ReadAllText(SettingsPath)

        'Expression to get saved lay options "saved-lay:['%saved-lay-name%', with:%saved-lay-options%]"
        Dim savedLayRegex As New Regex("(saved-lay:)\['{1}.+?',( with:)[^#]+?\]")


        For Each savedLayText As Match In savedLayRegex.Matches(fileText)
            'Get saved lay text from file
            Dim thisSav As String = savedLayText.Value

            'Expression to get Saved-lay definition line "saved-lay:['%saved-lay-name%', with:"
            Dim savedLayNameRegex As New Regex("(saved-lay:)\['{1}.+?',( with:)", RegexOptions.IgnoreCase Or RegexOptions.ExplicitCapture Or RegexOptions.Compiled)

            'Instantiate Matches
            Dim matches As MatchCollection

            'Get Matches
            matches = savedLayNameRegex.Matches(thisSav)

            If matches.Count > 0 Then
                'Saved lay definition is present so the saved lay can be readed

                'Get Matched string
                Dim matchedString As String = matches(0).Value

                'Create resulting string 
                Dim result As String = matchedString.Replace("saved-lay:['", String.Empty).Replace("', with:", String.Empty)

                ' Only the entry whose extracted name equals layName exactly is deleted.
                If result = layName Then
                    'Saved lay is the one that need to be deleted, so continue
                Else
                    'Check another saved lay in settings
                    Continue For
                End If

                'Delete old layout now 
                fileText = fileText.Replace(thisSav, String.Empty)

                ' The Replace above also removed any identical copies of this entry text.
                Exit For
            Else
                '  Saved lay definition is not present so the saved lay can not be readed and must be removed

                'Delete the saved lay from settings
                fileText = fileText.Replace(savedLayText.Value, String.Empty)
            End If
        Next

        'Update preference file
        Dim writer As StreamWriter = File.CreateText(SettingsPath)
        ' The file is rewritten even when no entry matched.
        writer.Write(fileText)
        writer.Close()

        'Delete empty lines
        fixSettingsData(SettingsPath)
    End Sub
End Class
