Imports System.Drawing.Text
Imports Xunit

''' <summary>
''' StarLib as a library: the font check answers for installed families only.
''' </summary>
Public Class StarLibTests
    <Fact>
    Public Sub IsFontInstalledAnswersForAnInstalledFamilyOnly()
        Dim installed As String = New InstalledFontCollection().Families(0).Name
        Dim manager As New StarLib.SoftwareManager()
        Assert.True(manager.IsFontInstalled(installed.ToUpperInvariant()))
        Assert.False(manager.IsFontInstalled("No Such Font Xyz"))
    End Sub
End Class
