Imports System.IO
Imports SettingsManager
Imports Xunit

Public Class SettingsTests
    <Fact>
    Public Sub Placeholder()
        Assert.True(True)
    End Sub
End Class
