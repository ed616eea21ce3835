' Stand-in for ICSharpCode.TextEditor's document model (namespace ICSharpCode.TextEditor.Document),
' written for DallaNix from its callers (frmRawXml.vb). The text itself is kept by the editor's
' RichTextBox with LF line ends; the document gives it back with the line ends it was given
' (CR LF or LF) and counts offsets, lines and markers in that text.
Namespace ICSharpCode.TextEditor.Document

    Public Delegate Sub DocumentEventHandler(sender As Object, e As DocumentEventArgs)

    Public Class DocumentEventArgs
        Inherits EventArgs
    End Class

    Public Class DefaultDocument
        Private ReadOnly _editor As TextEditorControl
        Private _newLine As String = Environment.NewLine

        Public Property HighlightingStrategy As DefaultHighlightingStrategy
        Public Property FormattingStrategy As IFormattingStrategy
        Public ReadOnly Property FoldingManager As New FoldingManager
        Public ReadOnly Property MarkerStrategy As MarkerStrategy
        Public ReadOnly Property UndoStack As UndoStack

        Public Event DocumentChanged As DocumentEventHandler

        Friend Sub New(editor As TextEditorControl)
            _editor = editor
            MarkerStrategy = New MarkerStrategy(Me, editor)
            UndoStack = New UndoStack(editor)
        End Sub

        ''' <summary>
        ''' The whole text. Setting it keeps its line ends for reading back (CR LF when it has
        ''' any), and starts a new undo history without markers.
        ''' </summary>
        Public Property TextContent As String
            Get
                Return _editor.TextArea.Text.Replace(vbCrLf, vbLf).Replace(vbLf, _newLine)
            End Get
            Set(value As String)
                If value Is Nothing Then value = ""
                If value.Contains(vbCrLf) Then
                    _newLine = vbCrLf
                ElseIf value.Contains(vbLf) Then
                    _newLine = vbLf
                End If
                MarkerStrategy.Clear()
                _editor.TextArea.Text = value.Replace(vbCrLf, vbLf)
                _editor.TextArea.ClearUndo()
            End Set
        End Property

        ''' <summary>One segment per line: its offset and its length without the line end.</summary>
        Public ReadOnly Property LineSegmentCollection As List(Of LineSegment)
            Get
                Dim lines As New List(Of LineSegment)
                Dim text As String = TextContent
                Dim offset As Integer = 0
                Do
                    Dim lineEnd As Integer = text.IndexOf(_newLine, offset, StringComparison.Ordinal)
                    If lineEnd < 0 Then
                        lines.Add(New LineSegment(offset, text.Length - offset))
                        Return lines
                    End If
                    lines.Add(New LineSegment(offset, lineEnd - offset))
                    offset = lineEnd + _newLine.Length
                Loop
            End Get
        End Property

        Public Function GetLineSegment(lineNumber As Integer) As LineSegment
            Return LineSegmentCollection(lineNumber)
        End Function

        ''' <summary>Index in the RichTextBox (LF line ends) of an offset in TextContent.</summary>
        Friend Function ToAreaIndex(offset As Integer) As Integer
            If _newLine <> vbCrLf Then Return offset
            Dim text As String = TextContent
            Dim index As Integer = offset
            Dim p As Integer = text.IndexOf(vbCrLf, StringComparison.Ordinal)
            Do While p >= 0 AndAlso p < offset
                index -= 1
                p = text.IndexOf(vbCrLf, p + 2, StringComparison.Ordinal)
            Loop
            Return index
        End Function

        Friend Sub OnDocumentChanged()
            RaiseEvent DocumentChanged(Me, New DocumentEventArgs)
        End Sub
    End Class

    Public Class LineSegment
        Public ReadOnly Property Offset As Integer
        Public ReadOnly Property Length As Integer

        Public Sub New(offset As Integer, length As Integer)
            Me.Offset = offset
            Me.Length = length
        End Sub
    End Class

    ''' <summary>Undo and redo of the RichTextBox's own history.</summary>
    Public Class UndoStack
        Private ReadOnly _editor As TextEditorControl

        Friend Sub New(editor As TextEditorControl)
            _editor = editor
        End Sub

        Public ReadOnly Property CanUndo As Boolean
            Get
                Return _editor.TextArea.CanUndo
            End Get
        End Property

        Public ReadOnly Property CanRedo As Boolean
            Get
                Return _editor.TextArea.CanRedo
            End Get
        End Property

        Public Sub Undo()
            _editor.TextArea.Undo()
        End Sub

        Public Sub Redo()
            _editor.TextArea.Redo()
        End Sub
    End Class

    Public Enum TextMarkerType
        Invisible
        SolidBlock
    End Enum

    Public Class TextMarker
        Public ReadOnly Property Offset As Integer
        Public ReadOnly Property Length As Integer
        Public ReadOnly Property TextMarkerType As TextMarkerType
        Public ReadOnly Property Color As Color

        Public Sub New(offset As Integer, length As Integer, textMarkerType As TextMarkerType, color As Color)
            Me.Offset = offset
            Me.Length = length
            Me.TextMarkerType = textMarkerType
            Me.Color = color
        End Sub
    End Class

    ''' <summary>
    ''' The document's markers. A visible marker is shown by drawing its text in the marker's colour
    ''' (the error line marked by frmRawXml.ver); Mono's RichTextBox keeps a background colour
    ''' but does not draw it.
    ''' </summary>
    Public Class MarkerStrategy
        Private ReadOnly _document As DefaultDocument
        Private ReadOnly _editor As TextEditorControl
        Private ReadOnly _markers As New List(Of TextMarker)

        Friend Sub New(document As DefaultDocument, editor As TextEditorControl)
            _document = document
            _editor = editor
        End Sub

        Public Sub AddMarker(marker As TextMarker)
            _markers.Add(marker)
            Paint()
        End Sub

        Public Sub RemoveAll(match As Predicate(Of TextMarker))
            _markers.RemoveAll(match)
            Paint()
        End Sub

        Friend Sub Clear()
            _markers.Clear()
        End Sub

        Private Sub Paint()
            Dim area As TextArea = _editor.TextArea
            Dim selStart As Integer = area.SelectionStart
            Dim selLength As Integer = area.SelectionLength
            area.Painting = True
            Try
                area.SelectAll()
                area.SelectionColor = area.ForeColor
                For Each m As TextMarker In _markers.Where(Function(x) x.TextMarkerType <> TextMarkerType.Invisible)
                    Dim first As Integer = _document.ToAreaIndex(m.Offset)
                    area.Select(first, _document.ToAreaIndex(m.Offset + m.Length) - first)
                    area.SelectionColor = m.Color
                Next
                area.Select(selStart, selLength)
            Finally
                area.Painting = False
            End Try
        End Sub
    End Class

    Public Class FoldingManager
        Public Property FoldingStrategy As IFoldingStrategy

        ''' <summary>Folds are not shown, so there is nothing to update.</summary>
        Public Sub UpdateFoldings(fileName As String, parseInformation As Object)
        End Sub
    End Class

    Public Interface IFoldingStrategy
    End Interface

    Public Interface IFormattingStrategy
    End Interface

    Public Class DefaultHighlightingStrategy
        Public ReadOnly Property Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>Gives a named strategy that the editor keeps but does not draw.</summary>
    Public Class HighlightingStrategyFactory
        Public Shared Function CreateHighlightingStrategy(name As String) As DefaultHighlightingStrategy
            Return New DefaultHighlightingStrategy(name)
        End Function
    End Class

    Public Enum IndentStyle
        Smart
    End Enum

    Public Enum LineViewerStyle
        None
    End Enum

    Public Enum BracketMatchingStyle
        After
    End Enum

End Namespace
