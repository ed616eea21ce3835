' Shared helpers for a WinForms invoicing client: HTML/XML text escaping, showing validation
' failures on bound controls, e-mail checks, HTML-to-PDF export, file-name cleaning, binding setup
' for controls, SQLite schema probes and lookup-list preparation. The helpers do not depend on
' each other except that the schema probes read through getSqlValue, getSqlDataset and openConn.
' checkTableExist and checkColumnLenght use the connection they are given as is, while
' checkColumnExist opens and closes its own when given none. Option Compare Text makes every = and
' <> between strings in this file case-insensitive, and several checks below rely on that.
Option Compare Text

Imports System
Imports System.Data

Imports System.Data.SqlClient
Imports FatturaElettronica

Imports System.Runtime.InteropServices
Imports System.ServiceModel
Imports System.IO
Imports System.Text.RegularExpressions


Imports FatturaElettronica.classi

Imports System.Drawing
Imports System.Drawing.Bitmap

Imports System.Drawing.Image
Imports System.Data.SQLite
Imports Ionic.Zip
Imports FatturaElettronica.classi.PubblicaAmministrazione

Imports ICSharpCode
Imports ICSharpCode.Core
Imports ICSharpCode.TextEditor
Imports ICSharpCode.TextEditor.Document
Imports ICSharpCode.TextEditor.Util
Imports OpenHtmlToPdf


Partial Public Class clsmain

    ''' <summary>
    ''' Escape special chars from html code
    ''' </summary>
    Public Shared Function escapeXmlEntities(str) As String
        ' The ampersand must be replaced first, because every later replacement inserts an '&'.
        ' For "a<b & c" this order gives "a&#60;b &#38; c"; replacing '&' last would turn "&#60;"
        ' into "&#38;#60;". The argument is untyped, so Replace is late-bound and does an ordinal,
        ' case-sensitive match.
        str = str.replace("&", "&#38;")         '& --> &#38;
        str = str.replace("'", "&#39;")        '  !!! structural character
        str = str.replace("<", "&#60;")         '< --> &#60;
        str = str.replace(">", "&#62;")         '> --> &#62;

        str = str.replace("€", "&#128;")        '€ --> &#128;
        str = str.replace("©", "&#169;")        '© --> &#169;
        str = str.replace("®", "&#174;")        '® --> &#174;

        str = str.replace("À", "&#192;")        'À --> &#192;
        str = str.replace("Á", "&#193;")        'Á --> &#193;
        str = str.replace("Â", "&#194;")        'Â --> &#194;
        str = str.replace("Ã", "&#195;")        'Ã --> &#195;
        str = str.replace("Ä", "&#196;")        'Ä --> &#196;
        str = str.replace("Å", "&#197;")        'Å --> &#197;
        str = str.replace("Æ", "&#198;")        'Æ --> &#198;
        str = str.replace("Ç", "&#199;")        'Ç --> &#199;
        str = str.replace("È", "&#200;")        'È --> &#200;
        str = str.replace("É", "&#201;")        'É --> &#201;
        str = str.replace("Ê", "&#202;")        'Ê --> &#202;
        str = str.replace("Ë", "&#203;")        'Ë --> &#203;
        str = str.replace("Ì", "&#204;")        'Ì --> &#204;
        str = str.replace("Í", "&#205;")        'Í --> &#205;
        str = str.replace("Î", "&#206;")        'Î --> &#206;
        str = str.replace("Ï", "&#207;")        'Ï --> &#207;
        str = str.replace("Ð", "&#208;")        'Ð --> &#208;
        str = str.replace("Ñ", "&#209;")        'Ñ --> &#209;
        str = str.replace("Ò", "&#210;")        'Ò --> &#210;
        str = str.replace("Ó", "&#211;")        'Ó --> &#211;
        str = str.replace("Ô", "&#212;")        'Ô --> &#212;
        str = str.replace("Õ", "&#213;")        'Õ --> &#213;
        str = str.replace("Ö", "&#214;")        'Ö --> &#214;
        str = str.replace("×", "&#215;")        '× --> &#215;
        str = str.replace("Ø", "&#216;")        'Ø --> &#216;
        str = str.replace("Ù", "&#217;")        'Ù --> &#217;
        str = str.replace("Ú", "&#218;")        'Ú --> &#218;
        str = str.replace("Û", "&#219;")        'Û --> &#219;
        str = str.replace("Ü", "&#220;")        'Ü --> &#220;
        str = str.replace("Ý", "&#221;")        'Ý --> &#221;
        str = str.replace("Þ", "&#222;")        'Þ --> &#222;
        str = str.replace("ß", "&#223;")        'ß --> &#223;
        str = str.replace("à", "&#224;")        'à --> &#224;
        str = str.replace("á", "&#225;")        'á --> &#225;
        str = str.replace("â", "&#226;")        'â --> &#226;
        str = str.replace("ã", "&#227;")        'ã --> &#227;
        str = str.replace("ä", "&#228;")        'ä --> &#228;
        str = str.replace("å", "&#229;")        'å --> &#229;
        str = str.replace("æ", "&#230;")        'æ --> &#230;
        str = str.replace("ç", "&#231;")        'ç --> &#231;
        str = str.replace("è", "&#232;")        'è --> &#232;
        str = str.replace("é", "&#233;")        'é --> &#233;
        str = str.replace("ê", "&#234;")        'ê --> &#234;
        str = str.replace("ë", "&#235;")        'ë --> &#235;
        str = str.replace("ì", "&#236;")        'ì --> &#236;
        str = str.replace("í", "&#237;")        'í --> &#237;
        str = str.replace("î", "&#238;")        'î --> &#238;
        str = str.replace("ï", "&#239;")        'ï --> &#239;
        str = str.replace("ð", "&#240;")        'ð --> &#240;
        str = str.replace("ñ", "&#241;")        'ñ --> &#241;
        str = str.replace("ò", "&#242;")        'ò --> &#242;
        str = str.replace("ó", "&#243;")        'ó --> &#243;
        str = str.replace("ô", "&#244;")        'ô --> &#244;
        str = str.replace("õ", "&#245;")        'õ --> &#245;
        str = str.replace("ö", "&#246;")        'ö --> &#246;
        str = str.replace("÷", "&#247;")        '÷ --> &#247;
        str = str.replace("ø", "&#248;")        'ø --> &#248;
        str = str.replace("ù", "&#249;")        'ù --> &#249;
        str = str.replace("ú", "&#250;")        'ú --> &#250;
        str = str.replace("û", "&#251;")        'û --> &#251;
        str = str.replace("ü", "&#252;")        'ü --> &#252;
        str = str.replace("ý", "&#253;")        'ý --> &#253;
        str = str.replace("þ", "&#254;")        'þ --> &#254;

        Return str
    End Function

    ''' <summary>
    ''' Only the first error whose property is bound to a control is shown and highlighted; the
    ''' loops stop there. If no error maps to a control, only the message of the last error is
    ''' shown. An empty error list shows nothing and returns Nothing.
    ''' </summary>
    Public Shared Function showErrorMessages(_me As Control, res As FluentValidation.Results.ValidationResult) As Control

        Dim lastmsg As String = ""
        Dim firstErrorControl As Control
        Dim findcontrol As Boolean = False
        Dim allControls As IEnumerable(Of Control) = GetAll(_me)

        For Each itm As FluentValidation.Results.ValidationFailure In res.Errors

            ' Earlier highlights are cleared on each pass, so only the control found in this call
            ' stays coloured.
            For Each ctr As Control In allControls
                Dim ctname As String = ctr.GetType().Name.ToLower()
                If ctname = "textbox" OrElse ctname = "autocompletetextbox" Then
                    ctr.BackColor = SystemColors.Window
                ElseIf ctname = "dropdownlist" Then
                    ctr.BackColor = SystemColors.Window
                End If
            Next
            For Each ctr As Control In allControls

                For Each b As Binding In ctr.DataBindings

                    ' A property name such as "Righe[0].Importo" is compared as "Righe.Importo".
                    ' Option Compare Text makes the match case-insensitive.
                    If b.BindingMemberInfo.BindingMember = itm.PropertyName.Replace("[0]", "") Then
                        ctr.Select()
                        ctr.BackColor = Color.LightCoral
                        findcontrol = True
                        firstErrorControl = ctr

                        MessageBox.Show(itm.ErrorMessage & Chr(13) & Chr(10) & "[" & itm.PropertyName & "]", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit For
                    End If
                Next
                If findcontrol Then Exit For
            Next
            If findcontrol Then Exit For



            ' This is reached only while no control has matched, so it ends up holding the message
            ' of the last unmatched error.
            lastmsg = itm.ErrorMessage

        Next

        If Not findcontrol And lastmsg <> "" Then

            MessageBox.Show(lastmsg, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        If Not IsNothing(firstErrorControl) Then

            Return firstErrorControl
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Only FormatException is caught. A Nothing or empty argument makes the MailAddress
    ''' constructor throw argument exceptions, which reach the caller. Display-name forms that
    ''' MailAddress accepts also count as valid.
    ''' </summary>
    Public Shared Function IsValidEmailAddress(ByVal emailAddress As String) As Boolean
        Dim validity As Boolean = True
        Try
            Dim email As System.Net.Mail.MailAddress = New System.Net.Mail.MailAddress(emailAddress)
        Catch ex As System.FormatException
            validity = False
        End Try
        Return validity
    End Function

    Public Shared Function isValidMailAddress(ByVal emailAddress) As Boolean
        ' The check is needed because Regex.IsMatch throws on a null input.
        If IsNothing(emailAddress) Then Return False
        Dim mailaddress_regex As New Regex("([\w-+]+(?:\.[\w-+]+)*@(?:[\w-]+\.)+[a-zA-Z]{2,7})")

        If mailaddress_regex.IsMatch(emailAddress) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Sub salvaPDF(_sorgenteHTML As String, _destinazioneFile As String)
        Try
            'sorgente
            Dim pdfBin As Byte() = Pdf.From(_sorgenteHTML).OfSize(PaperSize.A4).WithTitle("Title").WithoutOutline().WithMargins(1.25.Centimeters()).Portrait().Comressed().Content()
            File.WriteAllBytes(_destinazioneFile, pdfBin)
        Catch ex As Exception
            MessageBox.Show(Nothing, ex.Message, "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Public Shared Function getcleanfilename(str) As String
        ' Removes characters that Windows forbids in file names, then trims the ends, so " a/b:c?
        ' " becomes "abc".
        Dim regex As New Regex("[\\/:*?""<>|]")

        Return Trim([regex].Replace(str, ""))
    End Function

    Public Shared Sub SetDataBindings(BindingSource As BindingSource, control As Control, dataMember As String, Optional nullable As Boolean = False)

        Dim propertyName As String
        Dim formattingEnabled As Boolean = False
        Dim nullValue As Object = Nothing
        ' The type check is exact, so a subclass of ComboBox other than customcombobox binds
        ' through Text.
        If control.GetType = GetType(ComboBox) Or control.GetType = GetType(customcombobox) Then
            propertyName = "SelectedValue"
        ElseIf control.GetType = GetType(DateTimePicker) Then
            propertyName = "Value"
            formattingEnabled = True
        Else
            propertyName = "Text"
            ' A null value is shown as an empty text box.
            nullValue = String.Empty
            If nullable Then
                formattingEnabled = True
            End If
        End If
        ' Clearing first lets the helper be called again on the same control without stacking a
        ' second binding on the property.
        control.DataBindings.Clear()
        ' Mono's BindingSource cannot follow a path with dots, so such a path binds to the object
        ' itself; an empty control writes Nothing back, not DBNull; an empty date shows the
        ' picker's own date.
        Dim b As New Binding(propertyName, If(dataMember.Contains("."), BindingSource.DataSource, BindingSource), dataMember, formattingEnabled, DataSourceUpdateMode.OnPropertyChanged, nullValue) With {.DataSourceNullValue = Nothing}
        ' This keeps the picker from failing on a null date by showing its current value instead.
        If propertyName = "Value" Then AddHandler b.Format, Sub(s, e) If IsNothing(e.Value) Then e.Value = CType(control, DateTimePicker).Value
        ' A text that does not parse (an amount "1." or "12,5x") keeps the value the object holds,
        ' as on .NET; Mono's binding would throw out of the message loop.
        If propertyName = "Text" Then AddHandler b.Parse, Sub(s, e)
                                                           Try
                                                               ' The converted value is thrown away. The call only
                                                               ' tests whether the text parses, and on success
                                                               ' e.Value stays as typed for the binding's own
                                                               ' conversion.
                                                               TypeDescriptor.GetConverter(e.DesiredType).ConvertFrom(e.Value)
                                                           Catch ex As Exception
                                                               ' This reads the bound property of the current item
                                                               ' by its field name, so the source keeps its value.
                                                               e.Value = CallByName(b.BindingManagerBase.Current, b.BindingMemberInfo.BindingField, CallType.Get)
                                                           End Try
                                                       End Sub
        control.DataBindings.Add(b)
    End Sub

    Public Shared Function checkTableExist(ByVal conn As SQLiteConnection, ByVal tabella As String) As Boolean
        ' Doubling single quotes keeps the name inside one SQL literal. getSqlValue returning
        ' anything but Nothing means sqlite_master has a table of that name.
        If Not IsNothing(getSqlValue("SELECT name FROM sqlite_master WHERE type='table' AND name='" & Replace(tabella, "'", "''") & "'", conn)) Then
            Return True
        End If
        Return False
    End Function

    Public Shared Function checkColumnExist(tabella As String, colonna As String, Optional conn As SQLiteConnection = Nothing) As Boolean
        Dim chiudiConn As Boolean = False
        ' A connection opened here is closed before returning; a connection passed in is left
        ' open.
        If IsNothing(conn) Then
            conn = openConn()
            chiudiConn = True
        End If
        Dim columnExists As Boolean = False
        Dim ds = getSqlDataset("PRAGMA table_info(" & tabella & ")", conn)
        If ds.Tables.Count > 0 Then

            For Each r As Data.DataRow In ds.Tables(0).Rows
                If r("name").ToString.ToLower = colonna.ToLower Then
                    columnExists = True
                    Exit For
                End If
            Next

        End If
        If chiudiConn Then
            If Not IsNothing(conn) Then
                conn.Close()
            End If
        End If

        Return columnExists

    End Function

    Public Shared Function checkColumnLenght(ByVal conn As SQLiteConnection, tabella As String, colonna As String, datatype As String) As Boolean

        Dim result As Boolean = False

        Dim ds = getSqlDataset("PRAGMA table_info(" & tabella & ")", conn)

        If ds.Tables.Count > 0 Then

            For Each r As Data.DataRow In ds.Tables(0).Rows
                ' Column 2 of table_info is the declared type, for example "VARCHAR(50)". The
                ' Object-to-String comparison runs under Option Compare Text, so "varchar(50)"
                ' also matches, but spacing must be identical.
                If r("name").ToString.ToLower = colonna.ToLower AndAlso r(2) = datatype Then
                    result = True
                    Exit For
                End If
            Next

        End If
        Return result
    End Function


    Public Shared Function addEmptyVoiceToList(lst As List(Of FatturaElettronica.Tabelle.Tabella), item As FatturaElettronica.Tabelle.Tabella, Optional displayKey As Boolean = False) As List(Of FatturaElettronica.Tabelle.Tabella)

        ' The caller's list is changed in place before the sorted copy is made.
        lst.Insert(0, item)
        If displayKey Then
            For Each i As FatturaElettronica.Tabelle.Tabella In lst
                ' In VB, Nothing equals "", so items with no code keep their name. The prefix is
                ' written into the objects themselves, so calling this twice on the same items
                ' prefixes them twice.
                If i.Codice <> "" Then
                    i.Nome = "(" & i.Codice & ") " & i.Nome
                End If
            Next

        End If

        ' The returned list is a new one sorted by name, so the inserted item is first only if its
        ' name sorts first, as an empty Nome does.
        Return lst.OrderBy(Function(x) x.Nome).ToList
    End Function

End Class
