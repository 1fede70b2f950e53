Imports PrivoTix.My.Resources
Imports StarlyIDEtoolsNS

Namespace Widgets

    ''' <summary>
    ''' The theme colours of the IDE: the _dark_ fields for the dark theme, the _light_ fields
    ''' for the light one, and the editor and menu colours looked up by key.
    ''' </summary>
    Public Class CustomColors
        Public Shared ReadOnly _dark_colorBackground As Color = Color.FromArgb(30, 30, 30)
        Public Shared ReadOnly _dark_colorBackground2 As Color = Color.FromArgb(37, 37, 38)
        Public Shared ReadOnly _dark_colorText As Color = Color.FromArgb(230, 230, 230)
        Public Shared ReadOnly _dark_colorContextMenu As Color = Color.FromArgb(45, 45, 48)
        Public Shared ReadOnly _dark_colorPnlActive As Color = Color.FromArgb(200, 200, 200)
        Public Shared ReadOnly _dark_colorSeparator As Color = Color.FromArgb(63, 63, 70)
        Public Shared ReadOnly _light_colorBackground As Color = Color.FromArgb(252, 252, 252)
        Public Shared ReadOnly _light_colorBackground2 As Color = Color.White
        Public Shared ReadOnly _light_colorText As Color = Color.Black
        Public Shared ReadOnly _light_colorContextMenu As Color = Color.White
        Public Shared ReadOnly _light_colorPnlActive As Color = Color.FromArgb(60, 60, 60)
        Public Shared ReadOnly _light_colorSeparator As Color = Color.FromArgb(240, 240, 240)

        ''' <summary>
        ''' Returns the colour of an editor or menu part for the theme; an unknown key gives
        ''' Color.Empty.
        ''' </summary>
        Public Shared Function getIDEColor(ByVal darkTheme As Boolean, ByVal key As String) As Color
            Select Case key
                Case "ide_backColor", "ide_indentBackColor"
                    Return If(darkTheme, _dark_colorBackground, Color.White)
                Case "ide_foreColor", "menu_strip_item_foreColor"
                    Return If(darkTheme, _dark_colorText, _light_colorText)
                Case "ide_edited_line_color"
                    Return If(darkTheme, Color.FromArgb(80, 80, 40), Color.FromArgb(255, 250, 200))
                Case "ide_current_line_color"
                    Return If(darkTheme, Color.FromArgb(50, 50, 52), Color.FromArgb(235, 235, 235))
                Case "ide_line_number_color"
                    Return If(darkTheme, Color.FromArgb(43, 145, 175), Color.Teal)
                Case "ide_selectionColor"
                    Return If(darkTheme, Color.FromArgb(60, 0, 122, 204), Color.FromArgb(60, 0, 0, 255))
                Case "ide_service_line_color"
                    Return If(darkTheme, _dark_colorSeparator, Color.Silver)
                Case "menu_strip_item_backColor"
                    Return If(darkTheme, _dark_colorContextMenu, _light_colorContextMenu)
            End Select
            Return Color.Empty
        End Function
    End Class

    ''' <summary>
    ''' The names of the project's folders and documents, offered by the autocomplete list of
    ''' each editor.
    ''' </summary>
    Public Class IntelliSense
        Public Shared directories As New List(Of String)
        Public Shared documents As New List(Of String)

        ''' <summary>
        ''' One list shared by all editors: it opens under the caret while a name of two or more
        ''' characters is typed that begins a folder or document name. Up and Down choose, Enter
        ''' or Tab inserts the rest of the name, Escape closes.
        ''' </summary>
        Public Class Menu
            Private Shared ReadOnly popup As New ToolStripDropDown With {.AutoClose = False, .ShowItemToolTips = True}
            Private Shared editor As StarlyIDEtools
            Private Shared prefix As String = String.Empty

            Public Shared Sub InitializeAutocompleteMenu(ByVal tb As StarlyIDEtools, ByVal imageList As ImageList)
                popup.ImageList = imageList
                AddHandler tb.KeyDown, AddressOf Editor_KeyDown
                AddHandler tb.KeyUp, AddressOf Editor_KeyUp
                AddHandler tb.MouseDown, Sub() popup.Close()
            End Sub

            ''' <summary>
            ''' Fills the open list again from the current names.
            ''' </summary>
            Public Shared Sub UpdateAutocompleteMenu()
                If popup.Visible Then Fill()
            End Sub

            Private Shared Sub Fill()
                popup.Items.Clear()
                If prefix.Length >= 2 Then
                    For Each n As String In directories.Concat(documents).Distinct().OrderBy(Function(s) s)
                        If n.Length > prefix.Length AndAlso n.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then
                            Dim isFolder As Boolean = directories.Contains(n)
                            Dim ext As String = IO.Path.GetExtension(n).TrimStart("."c)
                            If ext = "htm" Then ext = "html"
                            Dim item As New ToolStripMenuItem(n) With {
                                .ImageKey = If(isFolder, "file_type_folder.png", If({"css", "html", "js", "php"}.Contains(ext), "file_type_" & ext & "_2x.png", "file_type_default_2x.png")),
                                .ToolTipText = If(isFolder, AppResources.tooltip_folder, AppResources.tooltip_document)}
                            AddHandler item.Click, Sub(s, e) Insert(s.Text)
                            popup.Items.Add(item)
                        End If
                    Next
                End If
                If popup.Items.Count = 0 Then
                    popup.Close()
                    Return
                End If
                Dim place = editor.Selection.Start
                Dim line As String = editor.Text.Split(ControlChars.Lf)(place.iLine)
                Dim x As Integer = TextRenderer.MeasureText(line.Substring(0, Math.Min(place.iChar, line.Length)), editor.Font).Width + editor.LeftPadding
                Dim y As Integer = Math.Min((place.iLine + 1) * editor.Font.Height, editor.ClientSize.Height - editor.Font.Height)
                ' Shown as a plain window: Show would hand it the keyboard under Mono, and typing goes on
                ' in the editor.
                popup.Location = editor.PointToScreen(New Point(Math.Min(x, editor.ClientSize.Width - 20), y))
                popup.Visible = True
                popup.Items(0).Select()
            End Sub

            Private Shared Sub Insert(ByVal name As String)
                popup.Close()
                editor.SelectedText = name.Substring(prefix.Length)
                editor.Focus()
            End Sub

            Private Shared Sub Editor_KeyUp(sender As Object, e As KeyEventArgs)
                Select Case e.KeyCode
                    Case Keys.Up, Keys.Down, Keys.Enter, Keys.Tab, Keys.Escape, Keys.ShiftKey, Keys.ControlKey
                        Return
                End Select
                editor = sender
                Dim place = editor.Selection.Start
                Dim line As String = editor.Text.Split(ControlChars.Lf)(place.iLine)
                prefix = Regex.Match(line.Substring(0, Math.Min(place.iChar, line.Length)), "[\w.\-]+$").Value
                Fill()
            End Sub

            Private Shared Sub Editor_KeyDown(sender As Object, e As KeyEventArgs)
                If Not popup.Visible OrElse sender IsNot editor Then Return
                Dim i As Integer = Math.Max(0, popup.Items.IndexOf(popup.Items.Cast(Of ToolStripItem).FirstOrDefault(Function(it) it.Selected)))
                Select Case e.KeyCode
                    Case Keys.Down
                        popup.Items((i + 1) Mod popup.Items.Count).Select()
                    Case Keys.Up
                        popup.Items((i + popup.Items.Count - 1) Mod popup.Items.Count).Select()
                    Case Keys.Enter, Keys.Tab
                        Insert(popup.Items(i).Text)
                    Case Keys.Escape
                        popup.Close()
                    Case Else
                        Return
                End Select
                e.Handled = True
                e.SuppressKeyPress = True
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' The local web server that serves PHP pages and the projects sent to it.
    ''' </summary>
    Public Class ManageWebServer
        ''' <summary>
        ''' True when the folder exists, the port is a port number and the address is a local
        ''' one that answers an HTTP request (an error status still counts as an answer).
        ''' </summary>
        Public Shared Function IsWebServerOk(ByVal directory As String, ByVal port As String, ByVal address As String) As Boolean
            Dim portNumber As Integer
            If Not IO.Directory.Exists(directory) OrElse Not Integer.TryParse(port, portNumber) OrElse portNumber < 1 OrElse portNumber > Net.IPEndPoint.MaxPort Then
                Return False
            End If
            Try
                If Not New Uri(address).IsLoopback Then Return False
                Dim request As Net.WebRequest = Net.WebRequest.Create(address)
                request.Timeout = 3000
                request.GetResponse().Close()
            Catch ex As Net.WebException When ex.Response IsNot Nothing
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Creates the server folder when missing and copies in each file of sourceDirectory
        ''' that it lacks; files already there are kept.
        ''' </summary>
        Public Shared Sub CheckAndCreateFiles(ByVal targetDirectory As String, ByVal sourceDirectory As String)
            IO.Directory.CreateDirectory(targetDirectory)
            For Each f As String In IO.Directory.GetFiles(sourceDirectory)
                Dim target As String = IO.Path.Combine(targetDirectory, IO.Path.GetFileName(f))
                If Not IO.File.Exists(target) Then IO.File.Copy(f, target)
            Next
        End Sub
    End Class

    Public Class extra
        ''' <summary>
        ''' Joins URL parts with single slashes: "http://localhost:8080/StarlyCode/", "Demo" and
        ''' "/css/a.css" give http://localhost:8080/StarlyCode/Demo/css/a.css.
        ''' </summary>
        Public Shared Function CombineUrl(ByVal parts As String()) As String
            Return String.Join("/", parts.Select(Function(p) p.Trim("/"c, "\"c)).Where(Function(p) p <> ""))
        End Function
    End Class

    ''' <summary>
    ''' One error found by a code validator.
    ''' </summary>
    Public Class ErrorInfo
        Public ErrorCode As String
        Public Reason As String
        Public Line As Integer
        Public LinePosition As Integer
    End Class

    Public Class HTMLValidator
        ''' <summary>
        ''' The parse errors HtmlAgilityPack finds, such as a tag not closed.
        ''' </summary>
        Public Shared Function ValidateHtml(ByVal html As String) As List(Of ErrorInfo)
            Dim doc As New HtmlAgilityPack.HtmlDocument()
            doc.LoadHtml(html)
            Return doc.ParseErrors.Select(Function(e) New ErrorInfo With {.ErrorCode = e.Code.ToString, .Reason = e.Reason, .Line = e.Line, .LinePosition = e.LinePosition}).ToList
        End Function
    End Class

    Public Class CSSValidator
        ''' <summary>
        ''' The errors and warnings NUglify reports while parsing the style sheet.
        ''' </summary>
        Public Shared Function ValidateCSS(ByVal css As String) As List(Of ErrorInfo)
            Return ToErrorInfo(NUglify.Uglify.Css(css).Errors)
        End Function

        Friend Shared Function ToErrorInfo(ByVal errors As List(Of NUglify.UglifyError)) As List(Of ErrorInfo)
            Return errors.Select(Function(e) New ErrorInfo With {.ErrorCode = e.ErrorCode, .Reason = e.Message, .Line = e.StartLine, .LinePosition = e.StartColumn}).ToList
        End Function
    End Class

    Public Class JavaScriptValidator
        ''' <summary>
        ''' The errors and warnings NUglify reports while parsing the script.
        ''' </summary>
        Public Shared Function ValidateJS(ByVal js As String) As List(Of ErrorInfo)
            Return CSSValidator.ToErrorInfo(NUglify.Uglify.Js(js).Errors)
        End Function
    End Class

End Namespace
