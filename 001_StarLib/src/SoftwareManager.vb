Imports System.IO
Imports System.Drawing

Public Class SoftwareManager

    Private Sub SetFolderIcon(folder As String, ico As System.Drawing.Icon, Optional tip As String = "")
        If Directory.Exists(folder) Then
            Try
                Dim iconPath As String = Path.Combine(folder, "Icon.ico")
                ' An existing Icon.ico is kept, so a different icon passed later is never written
                ' there.
                If (Not File.Exists(iconPath)) Then
                    Using fs As New FileStream(iconPath, FileMode.Create)
                        ico.Save(fs)
                    End Using
                End If
                Dim fileIcon As FileInfo = New FileInfo(iconPath)
                fileIcon.Attributes = fileIcon.Attributes Or FileAttributes.Hidden

                Dim desktopIni As String = Path.Combine(folder, "Desktop.ini")
                ' A Desktop.ini written before is hidden and system, and such a file cannot be
                ' overwritten, so its attributes are cleared first.
                If File.Exists(desktopIni) Then File.SetAttributes(desktopIni, FileAttributes.Normal)
                ' An empty tip leaves out the InfoTip line instead of writing an empty value.
                If (tip <> "") Then
                    Dim iniContent As String() = {"[.ShellClassInfo]", "IconFile=Icon.ico", "IconIndex=0", "InfoTip=" & tip}
                    ' WriteAllLines replaces any existing Desktop.ini, dropping other settings it
                    ' held.
                    File.WriteAllLines(desktopIni, iniContent)
                Else
                    Dim iniContent As String() = {"[.ShellClassInfo]", "IconFile=Icon.ico", "IconIndex=0"}
                    File.WriteAllLines(desktopIni, iniContent)
                End If

                Dim fileDesktop As FileInfo = New FileInfo(desktopIni)
                fileDesktop.Attributes = fileDesktop.Attributes Or FileAttributes.System Or FileAttributes.Hidden
                Dim dirInfo As DirectoryInfo = New DirectoryInfo(folder)
                ' Windows Explorer reads Desktop.ini only for folders marked System or ReadOnly.
                If (Not dirInfo.Attributes.HasFlag(FileAttributes.System)) Then
                    dirInfo.Attributes = dirInfo.Attributes Or FileAttributes.System
                End If
            Catch ex As Exception
                ' Failures are shown, not rethrown; steps already done stay in place.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Public Function IsFontInstalled(ByVal FontName As String) As Boolean
        Try
            ' The constructor throws when no such family is installed (Windows) or falls back to a
            ' default family (Mono), so the font exists when the family it gives bears the name.
            Dim FontTest As New FontFamily(FontName)
            Dim installed As Boolean = String.Equals(FontTest.Name, FontName, StringComparison.OrdinalIgnoreCase)
            FontTest.Dispose()
            Return installed
        Catch
            Return False
        End Try
    End Function

End Class
