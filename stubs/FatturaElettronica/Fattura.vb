' Stand-in for the FatturaElettronica invoice object model, written for DallaNix from its callers
' and the public FatturaPA specification: the invoice base class with its XML reading and writing.
Imports System.Collections
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Xml

Namespace FatturaElettronica.Defaults

    Public Enum Instance
        Privati
        PubblicaAmministrazione
        Semplificata
    End Enum

End Namespace

Namespace FatturaElettronica

    ''' <summary>
    ''' An invoice. The XML has the root p:FatturaElettronica with the versione attribute; every
    ''' other element is unqualified, named after the property and written in declaration order.
    ''' </summary>
    Public MustInherit Class FatturaBase

        Protected MustOverride ReadOnly Property XmlNamespace As String
        Protected MustOverride ReadOnly Property Versione As String

        Public Sub WriteXml(w As XmlWriter)
            w.WriteStartElement("p", "FatturaElettronica", XmlNamespace)
            w.WriteAttributeString("versione", Versione)
            XmlMap.ScriviContenuto(w, Me)
            w.WriteEndElement()
        End Sub

        Public Sub ReadXml(r As XmlReader)
            r.MoveToContent()
            XmlMap.LeggiContenuto(r, Me)
        End Sub

        Public Sub ReadXml(s As Stream)
            Using r = XmlReader.Create(s, New XmlReaderSettings With {.IgnoreWhitespace = True, .IgnoreComments = True})
                ReadXml(r)
            End Using
        End Sub

        ''' <summary>Reads a signed .p7m (CMS/PKCS#7, binary or base64) and the invoice inside it.</summary>
        Public Sub ReadXmlSigned(s As Stream, validateSignature As Boolean)
            Dim ms As New MemoryStream
            s.CopyTo(ms)
            Dim cms As New SignedCms
            Try
                cms.Decode(ms.ToArray())
            Catch ex As CryptographicException
                cms.Decode(Convert.FromBase64String(Text.Encoding.ASCII.GetString(ms.ToArray())))
            End Try
            If validateSignature Then cms.CheckSignature(True)
            ReadXml(New MemoryStream(cms.ContentInfo.Content))
        End Sub

    End Class

    ''' <summary>
    ''' A required block whose optional elements depend on each other (an xs:choice): written even
    ''' when all it holds is zero, as the rate 0.00 of an exempt line.
    ''' </summary>
    Friend Interface ISaltaElementi
        Function Salta(nome As String) As Boolean
    End Interface

    Friend Module XmlMap

        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        ' Amounts with up to 8 decimals; every other decimal is written with exactly 2.
        Private ReadOnly Decimali8 As String() = {"DettaglioLinee.Quantita", "DettaglioLinee.PrezzoUnitario", "DettaglioLinee.PrezzoTotale", "ScontoMaggiorazione.Importo", "AltriDatiGestionali.RiferimentoNumero"}

        ''' <summary>Public properties, base class first, each in declaration order.</summary>
        Function Proprieta(t As Type) As List(Of PropertyInfo)
            Dim l As New List(Of PropertyInfo)
            If t.BaseType IsNot Nothing AndAlso t.BaseType IsNot GetType(Object) Then l.AddRange(Proprieta(t.BaseType))
            l.AddRange(t.GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).OrderBy(Function(p) p.MetadataToken))
            Return l
        End Function

        Private Function Lista(t As Type) As Boolean
            Return GetType(IList).IsAssignableFrom(t) AndAlso Not t.IsArray
        End Function

        Private Function Semplice(t As Type) As Boolean
            Return t Is GetType(String) OrElse t Is GetType(Byte()) OrElse t.IsValueType
        End Function

        ''' <summary>False for Nothing, "", empty lists and blocks with nothing set in them.</summary>
        Function HaContenuto(v As Object) As Boolean
            If v Is Nothing Then Return False
            If TypeOf v Is String Then Return CStr(v) <> ""
            If TypeOf v Is Byte() Then Return CType(v, Byte()).Length > 0
            If Lista(v.GetType) Then Return CType(v, IList).Count > 0
            If v.GetType.IsValueType Then Return Not v.Equals(Activator.CreateInstance(v.GetType))
            Return Proprieta(v.GetType).Any(Function(p) HaContenuto(p.GetValue(v)))
        End Function

        Private Function Testo(p As PropertyInfo, v As Object) As String
            If TypeOf v Is Decimal Then
                If Decimali8.Contains(p.DeclaringType.Name & "." & p.Name) Then Return Decimal.Round(CDec(v), 8, MidpointRounding.AwayFromZero).ToString("0.00######", Inv)
                Return Decimal.Round(CDec(v), 2, MidpointRounding.AwayFromZero).ToString("0.00", Inv)
            End If
            If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-dd", Inv)
            If TypeOf v Is Byte() Then Return Convert.ToBase64String(CType(v, Byte()))
            Return Convert.ToString(v, Inv)
        End Function

        Sub ScriviContenuto(w As XmlWriter, o As Object)
            For Each p In Proprieta(o.GetType)
                If TypeOf o Is ISaltaElementi AndAlso CType(o, ISaltaElementi).Salta(p.Name) Then Continue For
                Dim v = p.GetValue(o)
                If v Is Nothing Then Continue For
                Dim valori As IEnumerable = If(Lista(p.PropertyType), CType(v, IList), {v})
                For Each x In valori
                    If x Is Nothing OrElse (Not x.GetType.IsValueType AndAlso Not HaContenuto(x) AndAlso Not Lista(p.PropertyType) AndAlso Not TypeOf x Is ISaltaElementi) Then Continue For
                    If TypeOf x Is String AndAlso CStr(x) = "" Then Continue For
                    If Semplice(x.GetType) Then
                        w.WriteElementString(p.Name, Testo(p, x))
                    Else
                        w.WriteStartElement(p.Name)
                        ScriviContenuto(w, x)
                        w.WriteEndElement()
                    End If
                Next
            Next
        End Sub

        ''' <summary>Reads the children of the element the reader is on into o; unknown elements are skipped.</summary>
        Sub LeggiContenuto(r As XmlReader, o As Object)
            Dim props = Proprieta(o.GetType).ToDictionary(Function(p) p.Name)
            For Each p In props.Values.Where(Function(x) Lista(x.PropertyType))
                CType(p.GetValue(o), IList).Clear()
            Next
            If r.IsEmptyElement Then
                r.Read()
                Return
            End If
            r.Read()
            Do Until r.NodeType = XmlNodeType.EndElement OrElse r.EOF
                Dim p As PropertyInfo = Nothing
                If r.NodeType <> XmlNodeType.Element Then
                    r.Read()
                ElseIf Not props.TryGetValue(r.LocalName, p) Then
                    r.Skip()
                ElseIf Lista(p.PropertyType) Then
                    CType(p.GetValue(o), IList).Add(Leggi(r, p.PropertyType.GetGenericArguments(0)))
                Else
                    p.SetValue(o, Leggi(r, p.PropertyType))
                End If
            Loop
            r.Read()
        End Sub

        Private Function Leggi(r As XmlReader, t As Type) As Object
            t = If(Nullable.GetUnderlyingType(t), t)
            If Not Semplice(t) Then
                Dim v = Activator.CreateInstance(t)
                LeggiContenuto(r, v)
                Return v
            End If
            Dim s = r.ReadElementContentAsString()
            If t Is GetType(String) Then Return s
            s = s.Trim()
            If t Is GetType(Decimal) Then Return Decimal.Parse(s, NumberStyles.Float, Inv)
            If t Is GetType(Date) Then Return Date.ParseExact(s.Substring(0, 10), "yyyy-MM-dd", Inv)
            If t Is GetType(Byte()) Then Return Convert.FromBase64String(s)
            Return Convert.ChangeType(s, t, Inv)
        End Function

    End Module

End Namespace
