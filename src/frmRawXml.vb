' Hosts an XML-highlighting text editor for raw XML, with undo/redo, folding, a repeatable text
' search and a schema check that gates closing the form. Load sets up the editor and wires
' DocumentChanged to docChange, which keeps folds and the undo/redo buttons in step with every
' edit. ver parses the editor text through a validating reader and marks the failing line red.
' Find keeps its position in the two FindIt fields between calls, so pressing search again
' continues after the last match. Option Compare Text makes the = and <> string tests here
' case-insensitive, but not IndexOf.
Option Compare Text

Imports ICSharpCode.TextEditor
Imports ICSharpCode.TextEditor.Document
Imports ICSharpCode.TextEditor.Gui
Imports ICSharpCode.TextEditor.Gui.CompletionWindow
Imports ICSharpCode.TextEditor.Actions
Imports System.Xml
Imports System.Xml.Schema
Imports System.IO
Public Class frmRawXml

   ' ---- FindIt variables
   Dim previousSearchLine As Short = -1
   ''' <summary>
   ''' Column where the next search in the resumed line begins: the end of the last match. It is
   ''' reset to 0 when a line has no match.
   ''' </summary>
   Dim previousSearchWord As Short

   Private Sub TextEditorControl1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)


   End Sub
 
   ''' <summary>
   ''' Properties are built in full and assigned in one step after the XML highlighting, folding and
   ''' formatting strategies are set. The buttons start disabled because the undo stack is empty.
   ''' </summary>
   Private Sub frmRawXml_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Dim osde As New DefaultTextEditorProperties
      osde.Font = New System.Drawing.Font("Courier new", 9, FontStyle.Regular)
      osde.IndentStyle = IndentStyle.Smart
      osde.ShowSpaces = False
      osde.LineTerminator = Environment.NewLine
      osde.ShowTabs = False
      osde.ShowInvalidLines = False
      osde.ShowEOLMarker = False
      osde.TabIndent = 2
      osde.CutCopyWholeLine = True
      osde.LineViewerStyle = LineViewerStyle.None
      osde.MouseWheelScrollDown = True
      osde.MouseWheelTextZoom = True
      osde.AllowCaretBeyondEOL = False
      osde.AutoInsertCurlyBracket = True
      osde.BracketMatchingStyle = BracketMatchingStyle.After
      osde.ConvertTabsToSpaces = False
      osde.ShowMatchingBracket = True
      osde.EnableFolding = True
      osde.ShowVerticalRuler = False
      osde.IsIconBarVisible = True
      osde.Encoding = System.Text.Encoding.Unicode
      osde.UseAntiAliasedFont = False
      TextEditorControl1.Document.HighlightingStrategy = Document.HighlightingStrategyFactory.CreateHighlightingStrategy("XML")
      TextEditorControl1.Document.FoldingManager.FoldingStrategy = New ICSharpCode.TextEditor.Addons.XmlFoldingStrategy
      TextEditorControl1.Document.FormattingStrategy = New ICSharpCode.TextEditor.Addons.XmlFormattingStrategy

      TextEditorControl1.TextEditorProperties = osde
      TextEditorControl1.Document.FoldingManager.UpdateFoldings(String.Empty, Nothing) 'Aggiorna la visualizzazione dei marcatori di folding.
      tbtnredo.Enabled = False
      tbtnundo.Enabled = False
      ' The handler is attached last, so the setup above does not trigger it.
      AddHandler TextEditorControl1.Document.DocumentChanged, AddressOf docChange
   End Sub
  
   ''' <summary>
   ''' Runs on every edit: it recomputes the folds, repaints only the fold margin, then syncs the
   ''' undo/redo buttons.
   ''' </summary>
   Public Sub docChange(ByVal sender As Object, ByVal e As DocumentEventArgs)
      TextEditorControl1.Document.FoldingManager.UpdateFoldings(String.Empty, Nothing)
      TextEditorControl1.TextArea.Refresh(TextEditorControl1.TextArea.FoldMargin)
      undoredoenable()
   End Sub
   ''' <summary>
   ''' Returns True only when the text loads through the schema-validating reader. Passing okmessage
   ''' as False suppresses the success box. Any exception during setup or loading leads to False.
   ''' </summary>
   Public Function ver(Optional okmessage As Boolean = True) As Boolean
      Dim doc As New XmlDocument
      Try
         ' Clears the red line markers from the previous check. Only SolidBlock markers are
         ' removed, which is the type used for them below.
         TextEditorControl1.Document.MarkerStrategy.RemoveAll(Function(x) x.TextMarkerType = TextMarkerType.SolidBlock)
         ' The resolver is rooted at the startup folder as a file URI, with backslashes turned
         ' into slashes. Its UriMap entry pairs the schema's namespace with the local schema file
         ' name.
         Dim resolver As New MyXmlResolver(New System.Uri("file:///" + Application.StartupPath.Replace("\", "/")))
         resolver.UriMap.Add("http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2", "Schema_del_file_xml_FatturaPA_versione_1.2.1.xsd")
         Dim settings As New XmlReaderSettings
         settings.Schemas.XmlResolver = resolver
         settings.ValidationType = ValidationType.Schema
         settings.Schemas.Add(Nothing, "file:///" + Application.StartupPath.Replace("\", "/") + "/Schema_del_file_xml_FatturaPA_versione_1.2.1.xsd")
         ' Validation happens while doc2.Load reads, so a schema violation or malformed XML throws
         ' from Load into the Catch below. Problems reported later by Validate reach
         ' ValidationEventHandler instead.
         Dim rawreader As XmlReader = XmlReader.Create(New StringReader(TextEditorControl1.Text), settings)
         Dim doc2 As XmlDocument = New XmlDocument
         doc2.Load(rawreader)
         Dim vab As ValidationEventHandler = AddressOf ValidationEventHandler
         doc2.Validate(vab)
         If okmessage Then
            MessageBox.Show(Me, "Formato corretto", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
         End If
         TextEditorControl1.TextArea.Refresh()
         Return True
      Catch ex As Exception
         Try
            Dim LineNumber As Short = CObj(ex).linenumber
            Dim myMark As New TextMarker(TextEditorControl1.Document.LineSegmentCollection(LineNumber - 1).Offset, TextEditorControl1.Document.LineSegmentCollection(LineNumber - 1).Length, TextMarkerType.SolidBlock, Drawing.Color.Red)
            TextEditorControl1.Document.MarkerStrategy.AddMarker(myMark)
         Catch ex2 As Exception

         End Try
         ' The message is shown whether or not a marker could be placed.
         MessageBox.Show(Me, ex.Message, "Messaggio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         TextEditorControl1.TextArea.Refresh()
         Return False

      End Try
   End Function
   ''' <summary>
   ''' Only writes the severity and message to the console, so it never changes ver's result.
   ''' </summary>
   Private Shared Sub ValidationEventHandler(ByVal sender As Object, ByVal e As ValidationEventArgs)
      Select Case e.Severity
         Case XmlSeverityType.Error
            Console.WriteLine("Error: {0}", e.Message)

            Exit Select
         Case XmlSeverityType.Warning
            Console.WriteLine("Warning {0}", e.Message)
            Exit Select
      End Select
   End Sub

   Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles tbtnredo.Click
      TextEditorControl1.Redo()
      undoredoenable()
   End Sub

   Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles tbtnundo.Click
      TextEditorControl1.Undo()
      undoredoenable()
   End Sub

   Private Sub TextEditorControl1_TextChanged(sender As Object, e As EventArgs) Handles TextEditorControl1.TextChanged
      undoredoenable()
   End Sub
   ''' <summary>
   ''' Reads both flags straight from the document's undo stack.
   ''' </summary>
   Public Sub undoredoenable()
      tbtnredo.Enabled = TextEditorControl1.Document.UndoStack.CanRedo
      tbtnundo.Enabled = TextEditorControl1.Document.UndoStack.CanUndo
   End Sub

#Region "FindIt"
   ''' <summary>
   ''' The text is re-split on CRLF on each access, and Find reads it once per loop step. Text with
   ''' bare LF endings comes back as a single element.
   ''' </summary>
   Private ReadOnly Property Lines As String()
      Get
         Return TextEditorControl1.Text.Split(New String() {vbCrLf}, StringSplitOptions.None)
      End Get
   End Property

   Public Sub Find(search As String, caseSensitive As Boolean)
      Dim found As Boolean = False

      Dim readLine As Integer = 0

      ' Loop through all lines of the file, beginning from the necessary line.
      For Each line As String In Lines
         ' Look in the line, depending on the chosen case-sensetiv-mode.
         If (readLine > previousSearchLine) Then
            Dim lineMatch As Integer

            ' IndexOf throws when the start index exceeds the line length, so the line is searched
            ' from column 0 instead.
            If (previousSearchWord > line.Length) Then
               lineMatch = If(caseSensitive, line.IndexOf(search), line.ToLower().IndexOf(search.ToLower()))
               previousSearchWord = 0
            Else
               lineMatch = If(caseSensitive, line.IndexOf(search, previousSearchWord), line.ToLower().IndexOf(search.ToLower(), previousSearchWord))

            End If

            Dim line_end = lineMatch + search.Length

            ' If the string is found, selects it and set the cursor to the end of the selection.
            If (lineMatch <> -1) Then
               ' Selection points are (column, line).
               Dim start = New System.Drawing.Point(lineMatch, readLine)
               Dim ends = New System.Drawing.Point(line_end, readLine)
               TextEditorControl1.TextArea.SelectionManager.SetSelection(start, ends)
               TextEditorControl1.ActiveTextAreaControl.ScrollTo(readLine)
               Refresh()

               previousSearchWord = line_end

               ' Set the prevLine to this line -1, so that this line will be looked at next, at the next event of searching.
               previousSearchLine = readLine - 1

               found = True

               'Se ddCerca non contiene il parametro ricercato viene aggiunto as inizio lista
               If Not ddCerca.Items.Contains(ddCerca.Text) Then
                  ddCerca.Items.Insert(0, ddCerca.Text)
               End If

               Exit For
            Else
               previousSearchWord = 0
            End If
         End If

         ' If there is no match in current line, set the prevLine +=1 .
         readLine = readLine + 1

         ' Near the end of the text the saved line resets to -1, so the next call wraps to the
         ' top. Lines still ahead in this pass are scanned anyway, because their index exceeds -1.
         If readLine >= Lines.Length - 1 Then
            previousSearchLine = -1
         End If
      Next

      ' If the text is not found.
      If Not found Then
         ' Only reached after a pass with no match; the position has already been reset, so the
         ' next call starts from the top.
         MessageBox.Show("Impossibile trovare il testo specificato: " & Environment.NewLine & Environment.NewLine + search)
      End If
   End Sub

#End Region
   ''' <summary>
   ''' An empty box does nothing. Searches from the toolbar are always case-insensitive.
   ''' </summary>
   Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles tbtnFind.Click


      If ddCerca.Text <> String.Empty Then
         Find(ddCerca.Text, False)
      End If

   End Sub
   Private Sub ddCerca_KeyDown(sender As Object, e As KeyEventArgs) Handles ddCerca.KeyDown
      If e.KeyCode = Keys.Enter Then
         ' The handler ignores its arguments, so passing Nothing is enough.
         ToolStripButton1_Click_1(Nothing, Nothing)
      End If
   End Sub

   Private Sub TextEditorControl1_Load_1(sender As Object, e As EventArgs) Handles TextEditorControl1.Load

   End Sub

   Private Sub ToolStripButton1_Click_2(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
      ver()
   End Sub

   ''' <summary>
   ''' The form closes with Yes only when the text validates. On failure it stays open with the red
   ''' marker and the error message.
   ''' </summary>
   Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
      If ver(False) Then
         Me.DialogResult = DialogResult.Yes
         Me.Close()
      End If
   End Sub
End Class
