Imports System.ComponentModel
Imports System.Reflection
Imports StarlyIDEtoolsNS
Imports TellaZo
Imports Xunit

''' <summary>
''' Jobs 9, 11, 12, 13 and 14: editing, the toolbox, the task list, the code validator and the
''' logcat, through the IDE's handlers on a new project.
''' </summary>
Public Class JobsCTests
    Implements IDisposable
    ''' <summary>
    ''' The IDE on a new project with its index.html editor focused, holding text.
    ''' </summary>
    Private Function Editor(text As String) As StarlyIDEtools
        NewIdeProject()
        Dim tb As StarlyIDEtools = Ide().CurrentTB
        tb.Text = text
        ' Focus plus DoEvents lets the focus change take effect, since the edit commands act only
        ' on a focused editor, as the unfocused-editor test expects.
        tb.Focus()
        Application.DoEvents()
        Return tb
    End Function

    ''' <summary>
    ''' Closes the IDE with its edits dropped, so it asks nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the current editor is marked unchanged. The check covers tests that end with no tab
        ' open.
        If Ide().CurrentTB IsNot Nothing Then Ide().CurrentTB.IsChanged = False
        CloseIde()
    End Sub

    Private Sub Tick()
        ' One run of the interface timer's handler refreshes the status bar, menus, task list and
        ' error list from the current editor.
        Handler(Ide(), "UpdateInterface_Tick")
    End Sub

    Private Sub Invoke(name As String, ParamArray args As Object())
        ' A private instance method of the IDE form is looked up by name and called with the args
        ' as its parameters. A wrong name gives no method, and the call throws.
        GetType(StarlyCodeIDE).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ide(), args)
    End Sub

    <Fact>
    Public Sub EditCommandsChangeTheTextAndTheStatusBarShowsLineAndColumn()
        Dim tb = Editor("ab" & vbLf & "cd" & vbLf)
        ' Select all then delete empties the text. Undo restores it, redo empties it again, and
        ' the last undo brings back both lines for the paste check.
        Handler(Ide(), "SelectAllMenu1_Click")
        Handler(Ide(), "DeleteTextMenu1_Click")
        Assert.Equal("", tb.Text)
        Handler(Ide(), "UndoMenu1_Click")
        Assert.Equal("ab" & vbLf & "cd" & vbLf, tb.Text)
        Handler(Ide(), "RedoMenu1_Click")
        Assert.Equal("", tb.Text)
        Handler(Ide(), "UndoMenu1_Click")
        ' Paste puts in the copied text alone, as plain text.
        tb.Select(0, 2)
        Handler(Ide(), "CopyMenu1_Click")
        tb.Select(tb.TextLength, 0)
        Handler(Ide(), "PasteMenu1_Click")
        Assert.Equal("ab" & vbLf & "cd" & vbLf & "ab", tb.Text)
        tb.Select(4, 0)
        Tick()
        Assert.Equal("2:2", Ide().LineColumnBtStrip1.Text)
        Assert.True(Ide().UndoMenu1.Enabled)

        ' Keys typed on the display (xdotool) reach the editor through the message loop, as a
        ' user's do, while the list of project names shows; Down and Enter insert a name.
        tb.Text = ""
        ' The IDE window is focused by its handle and the text is typed with 30 ms between keys.
        ' The escaped quotes make the typed text <input name="style"> in.
        Dim typing = Process.Start("xdotool", "windowfocus --sync " & Ide().Handle.ToInt64() & " type --delay 30 ""<input name=\""style\""> in""")
        ' The test runs its own message loop so the typed keys get processed. A 50 ms timer waits
        ' for the typing to end and for the text to end with " in", then sends Down and Return
        ' once. The loop stops when the text ends with "html", or after 200 ticks (about 10
        ' seconds) so a missing list cannot hang the test.
        Dim choosing As Process = Nothing, ticks As Integer = 0
        Dim wait As New Timer With {.Interval = 50}
        AddHandler wait.Tick, Sub()
                                  ticks += 1
                                  If choosing Is Nothing AndAlso typing.HasExited AndAlso tb.Text.EndsWith(" in") Then choosing = Process.Start("xdotool", "key Down Return")
                                  If tb.Text.EndsWith("html") OrElse ticks > 200 Then wait.Stop() : Application.ExitThread()
                              End Sub
        wait.Start()
        Application.Run()
        ' The chosen name replaces the partial word "in".
        Assert.Equal("<input name=""style""> index.html", tb.Text)
    End Sub

    <Fact>
    Public Sub EditCommandsLeaveAnUnfocusedEditorAlone()
        Dim tb = Editor("abc")
        tb.SelectAll()
        ' With the explorer focused, delete and undo leave the editor untouched, and the next tick
        ' disables Undo.
        Ide().ExplorerTreeView.Focus()
        Application.DoEvents()
        Handler(Ide(), "DeleteTextMenu1_Click")
        Handler(Ide(), "UndoMenu1_Click")
        Assert.Equal("abc", tb.Text)
        Tick()
        Assert.False(Ide().UndoMenu1.Enabled)
        ' With no tab open, go to line (menu or status bar), quick search and quick replace do nothing.
        tb.IsChanged = False
        Handler(Ide(), "CloseAllCtxTabs_Click")
        Ide().LineColumnBtStrip1.PerformClick()
        Handler(Ide(), "QuickSearchMenu1_Click")
        Handler(Ide(), "QuickReplaceMenu1_Click")
        ' The three commands run without throwing, and there is still no current editor.
        Assert.Null(Ide().CurrentTB)
    End Sub

    <Fact>
    Public Sub ToolboxSnippetsGoInByRightDoubleClickAndByDrop()
        Dim tb = Editor("")
        Handler(Ide(), "BtnShowToolbox_Click")
        Application.DoEvents()
        Dim items = Ide().ToolboxListView.Items.Cast(Of ListViewItem)
        ' For an HTML editor the toolbox lists nine snippets, each known by the value in its Tag.
        Assert.Equal(9, items.Count)
        Dim lineBreak = items.Single(Function(i) i.Tag.ToString() = ToolboxItems.html_line_break)
        lineBreak.Selected = True
        ' A right-button double-click inserts the selected item's snippet at the caret.
        Handler(Ide(), "ToolboxListView_MouseDoubleClick", New MouseEventArgs(MouseButtons.Right, 2, 0, 0, 0))
        Assert.Equal("<br>", tb.Text)
        Dim heading = items.Single(Function(i) i.Tag.ToString() = ToolboxItems.html_heading)
        ' The drop data wraps the ListViewItem itself, and the heading goes in at the caret after
        ' the "<br>".
        Invoke("Editor_DragDrop", tb, New DragEventArgs(New DataObject(heading), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.StartsWith("<br><h1>", tb.Text)
    End Sub

    <Fact>
    Public Sub ToolboxAndTaskMenuFollowTheEditorLanguage()
        Dim tb = Editor("")
        tb.Language = Language.None
        Handler(Ide(), "BtnShowToolbox_Click")
        Ide().ToolboxListView.Items(0).Selected = True
        ' When the editor has no language, a selected item inserts nothing.
        Handler(Ide(), "ToolboxListView_MouseDoubleClick", New MouseEventArgs(MouseButtons.Right, 2, 0, 0, 0))
        Assert.Equal("", tb.Text)
        Dim opening As New CancelEventArgs()
        ' The edit menu is cancelled outright for an editor with no language. For Standard it
        ' opens, but the add-task item is hidden.
        Handler(Ide(), "ContextEdit_Opening", opening)
        Assert.True(opening.Cancel)
        tb.Language = Language.Standard
        Handler(Ide(), "ContextEdit_Opening", New CancelEventArgs())
        Assert.False(Ide().AddActivityCtxEdit.Available)
    End Sub

    <Fact>
    Public Sub AddTaskWritesTheCommentAndTheTaskListShowsIt()
        Dim tb = Editor("<p></p>")
        tb.Select(tb.TextLength, 0)
        Handler(Ide(), "ActivityTodoCtxEdit_Click")
        Assert.Equal("<p></p><!--todo: some text -->", tb.Text)
        Tick()
        Assert.Equal("todo: some text ", Ide().ListActivities.Items.Cast(Of ListViewItem).Single().Text)
    End Sub

    <Fact>
    Public Sub TaskListReadsTheCommentsAddTaskWritesAndOnlyTheCurrentFiles()
        Dim tb = Editor("<!--todo: html-->")
        Tick()
        Assert.Equal(1, Ide().ListActivities.Items.Count)
        ' A language whose comments the list cannot read shows no task, not the last file's.
        tb.Language = Language.Standard
        Tick()
        Assert.Equal(0, Ide().ListActivities.Items.Count)
        For Each lang In {Language.VB, Language.CSHARP}
            tb.Language = lang
            tb.Text = ""
            Handler(Ide(), "ActivityHackCtxEdit_Click")
            Tick()
            Assert.Equal("hack: some text", Ide().ListActivities.Items.Cast(Of ListViewItem).Single().Text)
        Next
    End Sub

    <Fact>
    Public Sub CodeValidatorListsHtmlCssAndJsErrors()
        Dim tb = Editor("")
        Ide().CodeValidatorMenu1.Checked = True
        ' Each case holds a language, a text with one error, a code that should appear in the
        ' row's text, and the error's line number as text.
        Dim cases = {(Language.HTML, "<p>a</p>" & vbLf & "</span>", "TagNotOpened", "2"),
                     (Language.CSS, "p {" & vbLf & "color red;}", "CSS1035", "2"),
                     (Language.JS, "var a = ;", "JS1195", "1")}
        For Each c In cases
            tb.Language = c.Item1
            tb.Text = c.Item2
            ' Each tick validates the text again in its new language and leaves exactly one row.
            ' The third column only has to be non-empty.
            Tick()
            Dim row = Ide().ErrorListView.Items.Cast(Of ListViewItem).Single()
            Assert.Contains(c.Item3, row.Text)
            Assert.Equal(c.Item4, row.SubItems(1).Text)
            Assert.NotEqual("", row.SubItems(2).Text)
        Next
        Assert.True(Ide().ToolErrorList.Available)
    End Sub

    <Fact>
    Public Sub ErrorListHidesForOtherLanguagesAndWhenTheValidatorIsOff()
        Dim tb = Editor("</span>")
        Ide().CodeValidatorMenu1.Checked = True
        Tick()
        Assert.True(Ide().ToolErrorList.Available)
        tb.Language = Language.Standard
        Tick()
        Assert.False(Ide().ToolErrorList.Available)
        tb.Language = Language.HTML
        Tick()
        ' Turning the validator off hides the error list at once, without waiting for a tick.
        Ide().CodeValidatorMenu1.Checked = False
        Assert.False(Ide().ToolErrorList.Available)
    End Sub

    <Fact>
    Public Sub LogcatScrollsToTheEndAndClears()
        NewIdeProject()
        Dim log = Ide().Logcat
        ' Each line ends with two line breaks, as the export's do, and the log follows them.
        For i = 1 To 3
            ' The private Log method is called by reflection with a style. After each call the
            ' caret is at the end, and the text is appended with nothing added between lines.
            Invoke("Log", "line " & i & vbLf & vbLf, New TextStyle(Brushes.Black, Nothing, FontStyle.Regular))
            Assert.Equal(log.TextLength, log.SelectionStart)
        Next
        Assert.Equal("line 1" & vbLf & vbLf & "line 2" & vbLf & vbLf & "line 3" & vbLf & vbLf, log.Text)
        ' A caret the user moved up stays where it is.
        log.Select(0, 0)
        Invoke("Log", "line 4" & vbLf & vbLf, New TextStyle(Brushes.Black, Nothing, FontStyle.Regular))
        Assert.Equal(0, log.SelectionStart)
        ' The scroll button moves the caret back to the end, and clearing empties the log.
        Handler(Ide(), "BtnScrollLogcat_Click")
        Assert.Equal(log.TextLength, log.SelectionStart)
        Handler(Ide(), "BtnClearLogcat_Click")
        Assert.Equal("", log.Text)
    End Sub
End Class
