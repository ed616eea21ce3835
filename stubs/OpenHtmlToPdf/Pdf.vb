' Stand-in for OpenHtmlToPdf, written for DallaNix from its callers (clsmain.vb:202 salvaPDF,
' frmFatturaOrdinariaAvanti.vb:336). The fluent chain only gathers the settings; Content() hands the
' HTML to Debian's wkhtmltopdf (package wkhtmltopdf) through a temp file and reads the PDF back.
Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Text

Namespace OpenHtmlToPdf

    Public Class Pdf
        Public Shared Function From(html As String) As PdfDocument
            Return New PdfDocument(html)
        End Function
    End Class

    Public Class PaperSize
        Public Shared ReadOnly Property A4 As New PaperSize("A4")

        Public ReadOnly Property Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class PdfDocument
        Friend Html As String
        Friend Size As PaperSize = PaperSize.A4
        Friend Title As String
        Friend Outline As Boolean = True
        Friend Margins As String
        Friend Orientation As String = "Portrait"

        Friend Sub New(html As String)
            Me.Html = html
        End Sub

        ''' <summary>Runs wkhtmltopdf (offscreen, no display needed) and returns the PDF bytes.</summary>
        Public Function Content() As Byte()
            Dim htmlFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".html")
            Dim pdfFile As String = Path.ChangeExtension(htmlFile, ".pdf")
            Try
                File.WriteAllText(htmlFile, Html, New UTF8Encoding(True))
                Dim args As New List(Of String) From {"-q", "--encoding", "utf-8", "--page-size", Size.Name, "--orientation", Orientation}
                If Title IsNot Nothing Then args.AddRange({"--title", Title})
                If Not Outline Then args.Add("--no-outline")
                If Margins IsNot Nothing Then args.AddRange({"-T", Margins, "-B", Margins, "-L", Margins, "-R", Margins})
                args.Add(htmlFile)
                args.Add(pdfFile)

                Dim psi As New ProcessStartInfo("wkhtmltopdf", String.Join(" ", args.ConvertAll(Function(a) """" & a.Replace("""", "\""") & """")))
                psi.UseShellExecute = False
                psi.RedirectStandardError = True
                psi.EnvironmentVariables("QT_QPA_PLATFORM") = "offscreen"
                Dim errors As String
                Using p As Process = Process.Start(psi)
                    errors = p.StandardError.ReadToEnd()
                    p.WaitForExit()
                End Using
                ' wkhtmltopdf also exits non-zero when a linked resource fails to load, so the
                ' PDF file itself decides.
                If Not File.Exists(pdfFile) OrElse New FileInfo(pdfFile).Length = 0 Then
                    Throw New InvalidOperationException("wkhtmltopdf: " & errors)
                End If
                Return File.ReadAllBytes(pdfFile)
            Finally
                File.Delete(htmlFile)
                File.Delete(pdfFile)
            End Try
        End Function
    End Class

    Public Module FluentSettings
        <Extension>
        Public Function OfSize(document As PdfDocument, size As PaperSize) As PdfDocument
            document.Size = size
            Return document
        End Function

        <Extension>
        Public Function WithTitle(document As PdfDocument, title As String) As PdfDocument
            document.Title = title
            Return document
        End Function

        <Extension>
        Public Function WithoutOutline(document As PdfDocument) As PdfDocument
            document.Outline = False
            Return document
        End Function

        ''' <summary>The same margin on all four sides, as made by LengthConversion.</summary>
        <Extension>
        Public Function WithMargins(document As PdfDocument, margins As String) As PdfDocument
            document.Margins = margins
            Return document
        End Function

        <Extension>
        Public Function Portrait(document As PdfDocument) As PdfDocument
            document.Orientation = "Portrait"
            Return document
        End Function

        ''' <summary>The library's spelling. wkhtmltopdf compresses its output already.</summary>
        <Extension>
        Public Function Comressed(document As PdfDocument) As PdfDocument
            Return document
        End Function
    End Module

    Public Module LengthConversion
        ''' <summary>A length in wkhtmltopdf's notation, e.g. 1.25 gives "12.5mm".</summary>
        <Extension>
        Public Function Centimeters(value As Double) As String
            Return (value * 10).ToString(CultureInfo.InvariantCulture) & "mm"
        End Function
    End Module

End Namespace
