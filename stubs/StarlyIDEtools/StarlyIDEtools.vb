' Stand-in for the outside code editor control: a RichTextBox editing plain text (no colouring, folding or line numbers).
Imports System.Text.RegularExpressions

Public Class StarlyIDEtools : Inherits RichTextBox : Implements ComponentModel.ISupportInitialize

    Private loadingText As Boolean
    Private lastText As String = ""
    Private ReadOnly undoList As New List(Of String), redoList As New List(Of String)
    Private WithEvents delayTimer As New Timer
    Private finder As Form

    Public Event SelectionChangedDelayed As EventHandler
    Public Event ToolTipNeeded As EventHandler

    Sub New()
        WordWrap = False
        DetectUrls = False
        AcceptsTab = True
        Selection = New Range(Me)
    End Sub

    Public Property AutoCompleteBrackets As Boolean
    Public Property AutoCompleteBracketsList As Char()
    Public Property AutoIndentCharsPatterns As String
    Public Property AutoScrollMinSize As Size
    Public Property BackBrush As Brush
    Public Property BookmarkColor As Color
    Public Property ChangedLineColor As Color
    Public Property CharHeight As Integer
    Public Property CharWidth As Integer
    Public Property CommentPrefix As String
    Public Property CurrentLineColor As Color
    Public Property DefaultMarkerSize As Integer
    Public Property DelayedTextChangedInterval As Integer
    Public Property DisabledColor As Color
    Public Property HighlightingRangeType As HighlightingRangeType
    Public Property Hotkeys As String
    Public Property IndentBackColor As Color
    Public Property IsChanged As Boolean
    Public Property IsReplaceMode As Boolean
    Public Property Language As Language
    Public Property LeftBracket As Char
    Public Property LeftBracket2 As Char
    Public Property LeftPadding As Integer
    Public Property LineNumberColor As Color
    Public Property LineNumberStartValue As Integer
    Public Property Paddings As Padding
    Public Property RightBracket As Char
    Public Property RightBracket2 As Char
    Public ReadOnly Property Selection As Range
    ''' <summary>The colour of the selection's background in the real control; here only stored.</summary>
    Public Shadows Property SelectionColor As Color
    Public Property ServiceColors As Object
    Public Property ServiceLinesColor As Color
    Public Property ShowFoldingLines As Boolean
    Public Property ShowLineNumbers As Boolean
    Public Property TabLength As Integer

    Public Property ShowScrollBars As Boolean
        Get
            Return ScrollBars <> RichTextBoxScrollBars.None
        End Get
        Set(value As Boolean)
            ScrollBars = If(value, RichTextBoxScrollBars.Both, RichTextBoxScrollBars.None)
        End Set
    End Property

    ''' <summary>In percent.</summary>
    Public Property Zoom As Integer
        Get
            Return CInt(ZoomFactor * 100)
        End Get
        Set(value As Integer)
            ZoomFactor = value / 100.0F
        End Set
    End Property

    Public Property DelayedEventsInterval As Integer
        Get
            Return delayTimer.Interval
        End Get
        Set(value As Integer)
            delayTimer.Interval = value
        End Set
    End Property

    ''' <summary>Text set from code is a load, not an edit: IsChanged keeps its value.</summary>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            loadingText = True
            MyBase.Text = value
            loadingText = False
        End Set
    End Property

    Public ReadOnly Property LinesCount As Integer
        Get
            Return Lines.Length
        End Get
    End Property

    ''' <summary>The text of line iLine (from 0).</summary>
    Default Public ReadOnly Property Item(iLine As Integer) As String
        Get
            Return Lines(iLine)
        End Get
    End Property

    Friend Function PlaceToIndex(p As Place) As Integer
        Return If(p.iLine < LinesCount, GetFirstCharIndexFromLine(p.iLine) + p.iChar, TextLength)
    End Function

    Friend Function IndexToPlace(index As Integer) As Place
        Dim line = GetLineFromCharIndex(index)
        Return New Place(index - GetFirstCharIndexFromLine(line), line)
    End Function

    ''' <summary>Inserts text at the selection, coloured by a TextStyle's solid foreground brush.</summary>
    Public Sub InsertText(text As String, style As Style)
        Dim fore = TryCast(TryCast(style, TextStyle)?.ForeBrush, SolidBrush)
        If fore IsNot Nothing Then MyBase.SelectionColor = fore.Color
        SelectedText = text
    End Sub

    ''' <summary>Styles only paint, and the stand-in does not paint them.</summary>
    Public Sub AddStyle(style As Style)
    End Sub

    Public Sub BeginUpdate()
    End Sub

    Public Sub EndUpdate()
    End Sub

    Public Sub GoEnd()
        [Select](TextLength, 0)
        ScrollToCaret()
    End Sub

    Public Sub DoCaretVisible()
        ScrollToCaret()
    End Sub

    Public Sub ShowGoToDialog()
        Dim line As Integer
        If Integer.TryParse(InputBox("Line number (1 - " & Math.Max(LinesCount, 1) & "):", "Go to line", Selection.Start.iLine + 1), line) AndAlso line > 0 Then
            Selection.Start = New Place(0, line - 1)
            Focus()
            DoCaretVisible()
        End If
    End Sub

    Public Sub ShowFindDialog()
        ShowFinder(False)
    End Sub

    Public Sub ShowReplaceDialog()
        ShowFinder(True)
    End Sub

    ''' <summary>The dialog is modeless, so the user can go on editing while it is open.</summary>
    Private Sub ShowFinder(replace As Boolean)
        finder?.Close()
        finder = New FindDialog(Me, replace)
        finder.Show(FindForm())
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        If Not loadingText Then
            IsChanged = True
            undoList.Add(lastText)
            If undoList.Count > 100 Then undoList.RemoveAt(0)
            redoList.Clear()
        End If
        lastText = MyBase.Text
        MyBase.OnTextChanged(e)
    End Sub

    ' Undo keeps whole texts of its own (the last 100 edits), since Mono's RichTextBox undo loses text.
    Public Shadows Sub Undo()
        Restore(undoList, redoList)
    End Sub

    Public Shadows Sub Redo()
        Restore(redoList, undoList)
    End Sub

    ''' <summary>Mono's SelectAll selects nothing when the text ends with a line break.</summary>
    Public Shadows Sub SelectAll()
        [Select](0, TextLength)
    End Sub

    Public Shadows Sub ClearUndo()
        undoList.Clear()
        redoList.Clear()
    End Sub

    ''' <summary>Takes the last text of one list back, keeps the current one in the other, and puts the caret where they differ.</summary>
    Private Sub Restore(fromList As List(Of String), toList As List(Of String))
        If fromList.Count = 0 Then Return
        Dim old = MyBase.Text, restored = fromList(fromList.Count - 1), i = 0
        fromList.RemoveAt(fromList.Count - 1)
        toList.Add(old)
        Text = restored
        IsChanged = True
        While i < old.Length AndAlso i < restored.Length AndAlso old(i) = restored(i)
            i += 1
        End While
        [Select](i, 0)
    End Sub

    ''' <summary>Inserts the clipboard's text at the selection, as plain text.</summary>
    Public Shadows Sub Paste()
        SelectedText = Clipboard.GetText()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Select Case keyData
            ' These shortcuts are handled here and True is returned, so RichTextBox's own undo,
            ' redo and paste never run for them.
            Case Keys.Control Or Keys.Z
                Undo()
            Case Keys.Control Or Keys.Y, Keys.Control Or Keys.Shift Or Keys.Z
                Redo()
            Case Keys.Control Or Keys.V
                Paste()
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

    Protected Overrides Sub OnSelectionChanged(e As EventArgs)
        MyBase.OnSelectionChanged(e)
        delayTimer.Stop()
        delayTimer.Start()
    End Sub

    Private Sub DelayTimer_Tick(sender As Object, e As EventArgs) Handles delayTimer.Tick
        delayTimer.Stop()
        RaiseEvent SelectionChangedDelayed(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnMouseHover(e As EventArgs)
        MyBase.OnMouseHover(e)
        RaiseEvent ToolTipNeeded(Me, e)
    End Sub

    Private Sub Init() Implements ComponentModel.ISupportInitialize.BeginInit, ComponentModel.ISupportInitialize.EndInit
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then delayTimer.Dispose() : finder?.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>Find (and replace) in one editor, case-insensitive, wrapping at the end.</summary>
    Private Class FindDialog : Inherits Form
        Private ReadOnly tb As StarlyIDEtools
        Private ReadOnly findBox As New TextBox, replaceBox As New TextBox

        Sub New(tb As StarlyIDEtools, replace As Boolean)
            Me.tb = tb
            Text = If(replace, "Replace", "Find")
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            ShowInTaskbar = False
            ClientSize = New Size(300, If(replace, 98, 38))
            findBox.SetBounds(6, 8, 190, 22)
            replaceBox.SetBounds(6, 38, 190, 22)
            Controls.Add(findBox)
            AcceptButton = AddButton("Find next", 8, AddressOf FindNext)
            If replace Then
                Controls.Add(replaceBox)
                AddButton("Replace", 38, AddressOf ReplaceOne)
                AddButton("Replace all", 68, AddressOf ReplaceAll)
            End If
        End Sub

        Private Function AddButton(text As String, top As Integer, click As Action) As Button
            Dim b As New Button With {.Text = text, .Bounds = New Rectangle(202, top - 1, 92, 24)}
            AddHandler b.Click, Sub() click()
            Controls.Add(b)
            Return b
        End Function

        Private Sub FindNext()
            Dim text = tb.Text, what = findBox.Text
            Dim i = text.IndexOf(what, Math.Min(tb.SelectionStart + tb.SelectionLength, text.Length), StringComparison.OrdinalIgnoreCase)
            If i < 0 Then i = text.IndexOf(what, StringComparison.OrdinalIgnoreCase)
            If what = "" OrElse i < 0 Then Return
            tb.Select(i, what.Length)
            tb.ScrollToCaret()
        End Sub

        Private Sub ReplaceOne()
            If findBox.Text <> "" AndAlso String.Equals(tb.SelectedText, findBox.Text, StringComparison.OrdinalIgnoreCase) Then tb.SelectedText = replaceBox.Text
            FindNext()
        End Sub

        ''' <summary>Under Mono the editor's form takes no keys again unless it is activated.</summary>
        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            tb.FindForm()?.Activate()
            tb.Focus()
        End Sub

        Private Sub ReplaceAll()
            If findBox.Text = "" Then Return
            tb.SelectAll()
            tb.SelectedText = Regex.Replace(tb.Text, Regex.Escape(findBox.Text), replaceBox.Text.Replace("$", "$$"), RegexOptions.IgnoreCase)
        End Sub
    End Class
End Class
