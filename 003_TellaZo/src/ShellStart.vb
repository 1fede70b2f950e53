''' <summary>
''' Opens a link, file or folder with the desktop's default handler. Mono on Linux cannot hand a
''' shell-execute request to the desktop, so there the target goes to xdg-open, with the code's
''' backslashes turned into the system's separators.
''' </summary>
Public Module ShellStart
    Public Function Start(info As ProcessStartInfo) As Process
        Try
            Return Process.Start(info)
        Catch ex As System.ComponentModel.Win32Exception When info.UseShellExecute AndAlso Environment.OSVersion.Platform = PlatformID.Unix
            Return Process.Start(New ProcessStartInfo("xdg-open", """" & info.FileName.Replace("\", "/") & """") With {.UseShellExecute = False})
        End Try
    End Function
End Module
