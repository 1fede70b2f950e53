' Stand-in for the outside code editor's styles, places, ranges and enums: only what the program calls.

''' <summary>
''' The kind of text an editor holds. The IDE relies on the order: the plain-text kinds come before
''' HTML, and CSS comes just before JS.
''' </summary>
Public Enum Language
    None
    Standard
    English
    HTML
    PHTML
    HTA
    CSS
    JS
    PHP
    XML
    SCRES
    VB
    VBS
    CSHARP
    JSON
    PYTHON
    Cpp
    C
    Java
    Batch
    PowerShell
End Enum

''' <summary>The stand-in does not highlight, so the value is only stored.</summary>
Public Enum HighlightingRangeType
    VisibleRange
End Enum

Public MustInherit Class Style
End Class

''' <summary>Text written with InsertText takes the foreground brush's colour when it is a SolidBrush.</summary>
Public Class TextStyle : Inherits Style
    Friend ReadOnly ForeBrush As Brush

    Sub New(foreBrush As Brush, backBrush As Brush, fontStyle As FontStyle)
        Me.ForeBrush = foreBrush
    End Sub
End Class

''' <summary>Markers are painted by the real control only; the stand-in keeps none.</summary>
Public Class MarkerStyle : Inherits Style
    Sub New(brush As Brush)
    End Sub
End Class

''' <summary>A position in the text: the column, then the line, both from 0.</summary>
Public Structure Place
    Public iChar As Integer
    Public iLine As Integer

    Sub New(iChar As Integer, iLine As Integer)
        Me.iChar = iChar
        Me.iLine = iLine
    End Sub
End Structure

''' <summary>
''' A span of text. An editor's Selection reads and moves the editor's selection; Clone gives a copy
''' that only holds its two places. Setting Start collapses the range there; setting End extends it.
''' </summary>
Public Class Range
    Private ReadOnly tb As StarlyIDEtools
    Private startPlace, endPlace As Place

    Friend Sub New(tb As StarlyIDEtools)
        Me.tb = tb
    End Sub

    Public Property Start As Place
        Get
            Return If(tb Is Nothing, startPlace, tb.IndexToPlace(tb.SelectionStart))
        End Get
        Set(value As Place)
            startPlace = value
            endPlace = value
            If tb IsNot Nothing Then tb.Select(tb.PlaceToIndex(value), 0)
        End Set
    End Property

    Public Property [End] As Place
        Get
            Return If(tb Is Nothing, endPlace, tb.IndexToPlace(tb.SelectionStart + tb.SelectionLength))
        End Get
        Set(value As Place)
            endPlace = value
            If tb Is Nothing Then Return
            Dim s = tb.SelectionStart, e = tb.PlaceToIndex(value)
            tb.Select(Math.Min(s, e), Math.Abs(e - s))
        End Set
    End Property

    Public ReadOnly Property IsEmpty As Boolean
        Get
            Return Start.Equals([End])
        End Get
    End Property

    Public Function Clone() As Range
        Return New Range(Nothing) With {.Start = Start, .End = [End]}
    End Function

    ''' <summary>Nothing is repainted per change, so there is nothing to defer.</summary>
    Public Sub BeginUpdate()
    End Sub

    Public Sub EndUpdate()
    End Sub
End Class
