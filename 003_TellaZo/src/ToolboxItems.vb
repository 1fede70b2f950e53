''' <summary>
''' Maps toolbox tag keys to ready-made HTML snippets for insertion into a document. A caller passes
''' a tag string to GetCodeFromTag, which matches it against the html_ keys and returns the
''' CodeHTML_ field for the same element. All values are shared read-only fields set once when the
''' type initializes, so nothing is stored per instance. Group names for HTML, PHP and JavaScript
''' sit alongside the keys.
''' </summary>
Public Class ToolboxItems

    Public Shared ReadOnly group_html As String = "HTML"
    Public Shared ReadOnly group_php As String  = "PHP"
    Public Shared ReadOnly group_js As String   = "JavaScript"

    ''' <summary>
    ''' Keys are plain strings compared against the tag passed to GetCodeFromTag, so adding a
    ''' toolbox item needs a key here, a snippet below and a Case linking them.
    ''' </summary>
    Public Shared ReadOnly html_line_break       As String = "html_line_break"
    Public Shared ReadOnly html_button           As String = "html_button"
    Public Shared ReadOnly html_checkbox         As String = "html_checkbox"
    Public Shared ReadOnly html_favicon          As String = "html_favicon"
    Public Shared ReadOnly html_heading          As String = "html_heading"
    Public Shared ReadOnly html_description_list As String = "html_description_list"
    Public Shared ReadOnly html_ordered_list     As String = "html_ordered_list"
    Public Shared ReadOnly html_unordered_list   As String = "html_unordered_list"
    Public Shared ReadOnly html_radio            As String = "html_radio"

    Public Shared ReadOnly CodeHTML_LineBreak         As String = "<br>"
    Public Shared ReadOnly CodeHTML_Button            As String = "<input type=""submit"" value="""">"
    Public Shared ReadOnly CodeHTML_CheckBox          As String = "<input type=""checkbox"" id=""myCheckBox"" name=""myCheckBox"" value=""Blue""/> <label for=""myCheckBox"">Blue</label>"
    Public Shared ReadOnly CodeHTML_Favicon           As String = "<link rel=""icon"" href=""favicon.ico"" type=""image/ico"" />"
    ''' <summary>
    ''' The resource text is read once at type initialization, so the heading keeps the text from
    ''' that moment.
    ''' </summary>
    Public Shared ReadOnly CodeHTML_Heading           As String = "<h1>" & My.Resources.AppResources.toolbox_heading & "</h1>"
    ''' <summary>
    ''' Multi-line snippets join their lines with Environment.NewLine and indent each child element
    ''' by four spaces.
    ''' </summary>
    Public Shared ReadOnly CodeHTML_DescriptionList   As String = "<dl>" & Environment.NewLine & "    <dt>HTML</dt>" & Environment.NewLine & "    <dd>- HyperText Markup Language</dd>" & Environment.NewLine & "    <dt>PHP</dt>" & Environment.NewLine & "    <dd>- Hypertext Preprocessor</dd>" & Environment.NewLine & "    <dt>CSS</dt>" & Environment.NewLine & "    <dd>- Cascading Style Sheets</dd>" & Environment.NewLine & "</dl>"
    Public Shared ReadOnly CodeHTML_OrderedList       As String = "<ol>" & Environment.NewLine & "    <li>HTML</li>" & Environment.NewLine & "    <li>PHP</li>" & Environment.NewLine & "    <li>CSS</li>" & Environment.NewLine  & "</ol>"
    Public Shared ReadOnly CodeHTML_UnorderedList     As String = "<ul>" & Environment.NewLine & "    <li>HTML</li>" & Environment.NewLine & "    <li>PHP</li>" & Environment.NewLine & "    <li>CSS</li>" & Environment.NewLine  & "</ul>"
    Public Shared ReadOnly CodeHTML_Radio             As String = "<label><input type=""radio"" name=""animal"" value=""Dog""> Dog </label>"

    ''' <summary>
    ''' Returns String.Empty for any key not listed, so callers test for an empty result rather than
    ''' catch an error. Matching follows Option Compare, which is binary by default, so
    ''' "HTML_BUTTON" would not match.
    ''' </summary>
    Public Shared Function GetCodeFromTag(tag As String) As String
        Select Case tag
            Case html_line_break       : Return CodeHTML_LineBreak
            Case html_button           : Return CodeHTML_Button
            Case html_checkbox         : Return CodeHTML_CheckBox
            Case html_favicon          : Return CodeHTML_Favicon
            Case html_heading          : Return CodeHTML_Heading
            Case html_description_list : Return CodeHTML_DescriptionList
            Case html_ordered_list     : Return CodeHTML_OrderedList
            Case html_unordered_list   : Return CodeHTML_UnorderedList
            Case html_radio            : Return CodeHTML_Radio
            Case Else
                Return String.Empty
        End Select
    End Function

End Class
