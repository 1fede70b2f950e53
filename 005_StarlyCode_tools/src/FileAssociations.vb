Imports Microsoft.Win32

''' <summary>
''' Registers a file extension for the current user, under HKCU\Software\Classes, so its files open
''' with the program.
''' </summary>
Public Class FileAssociations
    ''' <summary>
    ''' Points the extension at progId, and progId's open command at the program with the file as
    ''' its argument. Existing values are overwritten.
    ''' </summary>
    ''' <param name="extension">The extension with its dot, e.g. ".scsln"</param>
    ''' <param name="progId">The name the extension is registered under</param>
    ''' <param name="description">The file type's description</param>
    ''' <param name="executablePath">The program that opens the files</param>
    Public Shared Sub SetAssociation(extension As String, progId As String, description As String, executablePath As String)
        Using classes As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Classes")
            Using ext As RegistryKey = classes.CreateSubKey(extension)
                ext.SetValue("", progId)
            End Using
            Using prog As RegistryKey = classes.CreateSubKey(progId)
                prog.SetValue("", description)
                Using icon As RegistryKey = prog.CreateSubKey("DefaultIcon")
                    icon.SetValue("", """" & executablePath & """,0")
                End Using
                Using command As RegistryKey = prog.CreateSubKey("shell\open\command")
                    command.SetValue("", """" & executablePath & """ ""%1""")
                End Using
            End Using
        End Using
    End Sub
End Class
