Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates

Partial Public Class clsmain

    ''' <summary>
    ''' Signs the content of the file (already read into contenuto) and returns the .p7m bytes.
    ''' </summary>
    Public Shared Function FirmaFileBouncy(file As filesperfirma, cert As X509Certificate2, ByRef outerror As String) As Byte()
        Return firmaCades(file.contenuto.ToArray, cert, outerror)
    End Function

    Public Shared Function FirmaFileBouncy(file As String, cert As X509Certificate2, ByRef outerror As String) As Byte()
        Return firmaCades(System.IO.File.ReadAllBytes(file), cert, outerror)
    End Function

    ''' <summary>
    ''' CAdES-BES, as the FatturaPA rules ask for a .p7m: a CMS SignedData holding the content, with
    ''' a SHA-256 digest and the signing-certificate-v2 attribute (the SHA-256 of the certificate,
    ''' DER 30 26 30 24 30 22 04 20 + hash). On error the message goes to outerror and the result is
    ''' Nothing.
    ''' </summary>
    Private Shared Function firmaCades(contenuto As Byte(), cert As X509Certificate2, ByRef outerror As String) As Byte()
        Try
            Dim cms As New SignedCms(New ContentInfo(contenuto), False)
            Dim firmatario As New CmsSigner(cert)
            firmatario.DigestAlgorithm = New Oid("2.16.840.1.101.3.4.2.1")

            Dim certHash() As Byte = New SHA256Managed().ComputeHash(cert.RawData)
            Dim signingCertificateV2() As Byte = New Byte() {&H30, &H26, &H30, &H24, &H30, &H22, &H4, &H20}.Concat(certHash).ToArray
            firmatario.SignedAttributes.Add(New AsnEncodedData(New Oid("1.2.840.113549.1.9.16.2.47"), signingCertificateV2))
            firmatario.SignedAttributes.Add(New Pkcs9SigningTime())

            cms.ComputeSignature(firmatario)
            Return cms.Encode()
        Catch ex As Exception
            outerror = ex.Message
            Return Nothing
        End Try
    End Function
End Class
