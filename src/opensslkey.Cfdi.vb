Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security

Namespace JavaScience

    ''' <summary>
    ''' Reads a SAT private key (.key: PKCS#8, password-encrypted DER) and gives it back decrypted,
    ''' as base64 DER or as the RSA key XML of .NET.
    ''' </summary>
    Public Class opensslkey

        Private Shared Function Llave(ByVal KeyFile As String, ByVal Pass As String) As RsaPrivateCrtKeyParameters
            Return CType(PrivateKeyFactory.DecryptKey(Pass.ToCharArray(), IO.File.ReadAllBytes(KeyFile)), RsaPrivateCrtKeyParameters)
        End Function

        ''' <summary>The decrypted key as base64 PKCS#8 DER.</summary>
        Public Shared Function DevuelveDecodeDERKey(ByVal KeyFile As String, ByVal Pass As String) As String
            Dim info = Org.BouncyCastle.Pkcs.PrivateKeyInfoFactory.CreatePrivateKeyInfo(Llave(KeyFile, Pass))
            Return Convert.ToBase64String(info.GetDerEncoded())
        End Function

        ''' <summary>The decrypted key as RSAKeyValue XML (with the private parts).</summary>
        Public Shared Function DevuelveXMLDeLlavePrivada(ByVal KeyFile As String, ByVal Pass As String) As String
            Return DotNetUtilities.ToRSA(Llave(KeyFile, Pass)).ToXmlString(True)
        End Function

    End Class

End Namespace
