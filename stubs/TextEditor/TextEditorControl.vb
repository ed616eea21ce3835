' Stand-in for ICSharpCode.TextEditor (the TextEditorControl), written for DallaNix from its callers
' (frmRawXml.vb, frmRawXml.Designer.vb). The text lives in a RichTextBox (TextArea) that fills the
' control: editing, undo/redo, selecting, scrolling to a line and colouring a marked line work on it;
' highlighting and folding do nothing.
Imports ICSharpCode.TextEditor.Document

Namespace ICSharpCode.TextEditor

    Public Class TextEditorControl
        Inherits UserControl

        Public ReadOnly Property TextArea As TextArea
        Public ReadOnly Property ActiveTextAreaControl As TextAreaControl
        Public ReadOnly Property Document As DefaultDocument

        Public Property ShowEOLMarkers As Boolean
        Public Property ShowSpaces As Boolean
        Public Property ShowTabs As Boolean
        Public Property ShowVRuler As Boolean

        Private _properties As New DefaultTextEditorProperties

        Public Sub New()
            TextArea = New TextArea(Me)
            ActiveTextAreaControl = New TextAreaControl(Me)
            Document = New DefaultDocument(Me)
            TextArea.Font = _properties.Font
            Controls.Add(TextArea)
        End Sub

        ''' <summary>Only the font is applied; the other settings have no counterpart here.</summary>
        Public Property TextEditorProperties As DefaultTextEditorProperties
            Get
                Return _properties
            End Get
            Set(value As DefaultTextEditorProperties)
                _properties = value
                TextArea.Font = value.Font
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return Document.TextContent
            End Get
            Set(value As String)
                Document.TextContent = value
            End Set
        End Property

        Public Sub Undo()
            Document.UndoStack.Undo()
        End Sub

        Public Sub Redo()
            Document.UndoStack.Redo()
        End Sub

        Friend Sub AreaTextChanged()
            Document.OnDocumentChanged()
            OnTextChanged(EventArgs.Empty)
        End Sub

    End Class

    ''' <summary>The editing surface: the RichTextBox itself.</summary>
    Public Class TextArea
        Inherits RichTextBox

        Private ReadOnly _editor As TextEditorControl
        ' Set while markers are painted, so the colouring is not taken for an edit.
        Friend Painting As Boolean

        Public ReadOnly Property SelectionManager As SelectionManager
        Public ReadOnly Property FoldMargin As New FoldMargin

        Friend Sub New(editor As TextEditorControl)
            _editor = editor
            SelectionManager = New SelectionManager(editor)
            Dock = DockStyle.Fill
            WordWrap = False
            HideSelection = False
            DetectUrls = False
            AcceptsTab = True
            ScrollBars = RichTextBoxScrollBars.ForcedBoth
        End Sub

        ''' <summary>Folding is not drawn, so refreshing its margin refreshes the whole area.</summary>
        Public Overloads Sub Refresh(margin As FoldMargin)
            Refresh()
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not Painting Then _editor.AreaTextChanged()
        End Sub
    End Class

    Public Class FoldMargin
    End Class

    Public Class SelectionManager
        Private ReadOnly _editor As TextEditorControl

        Friend Sub New(editor As TextEditorControl)
            _editor = editor
        End Sub

        ''' <summary>Selects from start to end, each a Point of (column, line).</summary>
        Public Sub SetSelection(startPosition As Point, endPosition As Point)
            Dim d As DefaultDocument = _editor.Document
            Dim first As Integer = d.ToAreaIndex(d.GetLineSegment(startPosition.Y).Offset + startPosition.X)
            Dim last As Integer = d.ToAreaIndex(d.GetLineSegment(endPosition.Y).Offset + endPosition.X)
            _editor.TextArea.Select(first, last - first)
        End Sub
    End Class

    Public Class TextAreaControl
        Private ReadOnly _editor As TextEditorControl

        Friend Sub New(editor As TextEditorControl)
            _editor = editor
        End Sub

        ''' <summary>Brings the line into view, then the selection (which Find has just put on it).</summary>
        Public Sub ScrollTo(line As Integer)
            Dim area As TextArea = _editor.TextArea
            Dim selStart As Integer = area.SelectionStart
            Dim selLength As Integer = area.SelectionLength
            area.Select(_editor.Document.ToAreaIndex(_editor.Document.GetLineSegment(line).Offset), 0)
            area.ScrollToCaret()
            area.Select(selStart, selLength)
            area.ScrollToCaret()
        End Sub
    End Class

    ''' <summary>Editor settings; TextEditorControl applies Font and keeps the rest.</summary>
    Public Class DefaultTextEditorProperties
        Public Property Font As New Font("Courier New", 10)
        Public Property IndentStyle As IndentStyle
        Public Property ShowSpaces As Boolean
        Public Property LineTerminator As String
        Public Property ShowTabs As Boolean
        Public Property ShowInvalidLines As Boolean
        Public Property ShowEOLMarker As Boolean
        Public Property TabIndent As Integer
        Public Property CutCopyWholeLine As Boolean
        Public Property LineViewerStyle As LineViewerStyle
        Public Property MouseWheelScrollDown As Boolean
        Public Property MouseWheelTextZoom As Boolean
        Public Property AllowCaretBeyondEOL As Boolean
        Public Property AutoInsertCurlyBracket As Boolean
        Public Property BracketMatchingStyle As BracketMatchingStyle
        Public Property ConvertTabsToSpaces As Boolean
        Public Property ShowMatchingBracket As Boolean
        Public Property EnableFolding As Boolean
        Public Property ShowVerticalRuler As Boolean
        Public Property IsIconBarVisible As Boolean
        Public Property Encoding As System.Text.Encoding
        Public Property UseAntiAliasedFont As Boolean
    End Class

End Namespace
