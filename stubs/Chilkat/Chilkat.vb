' Stand-in for Chilkat's COM components as CFDI_x4 calls them (certificate and RSA), written from
' those callers only. Certificates are read with System.Security.Cryptography.X509Certificates,
' PKCS#8 encrypted keys (the SAT .key) with BouncyCastle, and signing is RSA with .NET.
' ChilkatRsa.UnlockComponent is the library's licence check: this stand-in has no licence and
' always refuses it, and RSA signing and verifying stay locked, as in the real library.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text

Namespace CHILKATCERTIFICATELib

    Public Class privateKey
        Private mXml As String = ""
        Public Property LastErrorXml As String = "<ChilkatLog />"

        ''' <summary>Loads a PKCS#8 encrypted DER (or PEM) key. 1 on success, 0 on failure.</summary>
        Public Function LoadPkcs8EncryptedFile(path As String, password As String) As Integer
            Try
                Dim data = File.ReadAllBytes(path)
                Dim key = Org.BouncyCastle.Security.PrivateKeyFactory.DecryptKey(password.ToCharArray(), data)
                Dim rsa = Org.BouncyCastle.Security.DotNetUtilities.ToRSA(CType(key, Org.BouncyCastle.Crypto.Parameters.RsaPrivateCrtKeyParameters))
                mXml = rsa.ToXmlString(True)
                Return 1
            Catch ex As Exception
                LastErrorXml = "<ChilkatLog><LoadPkcs8EncryptedFile><path>" & Security.SecurityElement.Escape(path) &
                    "</path><error>" & Security.SecurityElement.Escape(ex.Message) & "</error></LoadPkcs8EncryptedFile></ChilkatLog>"
                Return 0
            End Try
        End Function

        Public Function GetXml() As String
            Return mXml
        End Function
    End Class

    Public Class publicKey
        Friend mXml As String = ""
        Public Function GetXml() As String
            Return mXml
        End Function
    End Class

    Public Class ChilkatCert
        Private mCert As X509Certificate2
        Public Property LastErrorText As String = ""

        Public Function LoadFromFile(path As String) As Integer
            Try
                mCert = New X509Certificate2(File.ReadAllBytes(path))
                Return 1
            Catch ex As Exception
                LastErrorText = "LoadFromFile: " & path & ": " & ex.Message
                Return 0
            End Try
        End Function

        Public ReadOnly Property Expired As Boolean
            Get
                Return mCert IsNot Nothing AndAlso mCert.NotAfter < Date.Now
            End Get
        End Property

        Public ReadOnly Property ValidTo As Date
            Get
                Return If(mCert Is Nothing, Nothing, mCert.NotAfter)
            End Get
        End Property

        ''' <summary>The serial number as upper-case hex.</summary>
        Public ReadOnly Property SerialNumber As String
            Get
                Return If(mCert Is Nothing, "", mCert.SerialNumber)
            End Get
        End Property

        ''' <summary>The DER certificate in base64.</summary>
        Public Function GetEncoded() As String
            Return If(mCert Is Nothing, "", Convert.ToBase64String(mCert.RawData))
        End Function

        Public Function ExportPublicKey() As publicKey
            Dim k As New publicKey
            If mCert IsNot Nothing Then k.mXml = mCert.PublicKey.Key.ToXmlString(False)
            Return k
        End Function
    End Class

End Namespace

Namespace CHILKATRSALib

    Public Class ChilkatRsa
        Private Shared mDesbloqueado As Boolean = False
        Private mRsa As RSACryptoServiceProvider
        Public Property LastErrorText As String = ""
        Public Property Charset As String = "utf-8"
        Public Property EncodingMode As String = "base64"
        Public Property LittleEndian As Integer = 0

        ''' <summary>The licence check. No unlock code is valid for this stand-in: it always refuses.</summary>
        Public Function UnlockComponent(code As String) As Integer
            LastErrorText = "ChilkatLog:" & vbCrLf & "  UnlockComponent:" & vbCrLf &
                "    Unlock code is not valid: " & code & vbCrLf &
                "    The component is not unlocked; a purchased unlock code is required." & vbCrLf & "    Failed."
            Return 0
        End Function

        Public Function ImportPrivateKey(xml As String) As Integer
            Return Importa(xml)
        End Function

        Public Function ImportPublicKey(xml As String) As Integer
            Return Importa(xml)
        End Function

        Private Function Importa(xml As String) As Integer
            Try
                mRsa = New RSACryptoServiceProvider()
                mRsa.FromXmlString(xml)
                Return 1
            Catch ex As Exception
                LastErrorText = "ImportKey: " & ex.Message
                Return 0
            End Try
        End Function

        Private Function Bloqueado() As Boolean
            If mDesbloqueado Then Return False
            LastErrorText = "ChilkatLog:" & vbCrLf & "  The component is locked: call UnlockComponent with a valid unlock code first."
            Return True
        End Function

        Private Function Algoritmo(nombre As String) As HashAlgorithmName
            Select Case nombre.ToUpperInvariant().Replace("-", "")
                Case "SHA1" : Return HashAlgorithmName.SHA1
                Case "MD5" : Return HashAlgorithmName.MD5
                Case Else : Return HashAlgorithmName.SHA256
            End Select
        End Function

        ''' <summary>Signs the text (in Charset) and returns the signature in EncodingMode (base64).</summary>
        Public Function SignStringENC(texto As String, hashAlg As String) As String
            ' EncodingMode and LittleEndian are never read here: the signature is always base64 in
            ' big-endian order, and VerifyStringENC always decodes base64. Chilkat encodes by
            ' EncodingMode (hex, for example) and reverses the byte order when LittleEndian is 1.
            If Bloqueado() OrElse mRsa Is Nothing Then Return ""
            Dim firma = mRsa.SignData(Encoding.GetEncoding(Charset).GetBytes(texto), Algoritmo(hashAlg), RSASignaturePadding.Pkcs1)
            Return Convert.ToBase64String(firma)
        End Function

        Public Function VerifyStringENC(texto As String, hashAlg As String, firma As String) As Integer
            If Bloqueado() OrElse mRsa Is Nothing Then Return 0
            Return If(mRsa.VerifyData(Encoding.GetEncoding(Charset).GetBytes(texto), Convert.FromBase64String(firma), Algoritmo(hashAlg), RSASignaturePadding.Pkcs1), 1, 0)
        End Function
    End Class

End Namespace
