''' <summary>
''' The RSA key pair (2048 bits) that signs consents, kept in a key file in the data folder,
''' and the SHA-256 hash and RSA signature of one fixed text form of a consent.
''' </summary>
Friend Class ConsentSigner

    Private ReadOnly KeyFile As String
    Private Key As New RSACryptoServiceProvider()

    Public Sub New(keyFile As String)
        Me.KeyFile = keyFile
        If File.Exists(keyFile) Then Key.FromXmlString(File.ReadAllText(keyFile)) Else GenerateKeys()
    End Sub

    ''' <summary>Makes a new key pair and replaces the key file.</summary>
    Public Sub GenerateKeys()
        Key = New RSACryptoServiceProvider(2048)
        File.WriteAllText(KeyFile, Key.ToXmlString(True))
    End Sub

    ''' <summary>The fixed text form of a consent that its hash and its signature cover.</summary>
    Public Shared Function SignedText(consent As DataRow) As Byte()
        Dim fields = From column In {"PatientID", "Patient", "ProtocolID", "Version", "SignedUtc", "Signer", "ConsentText"} Select field = consent(column).ToString()
        Return Encoding.UTF8.GetBytes(String.Join(vbLf, fields))
    End Function

    Public Shared Function Hash(consent As DataRow) As String
        Using sha = SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(SignedText(consent))).Replace("-", "")
        End Using
    End Function

    ''' <summary>Stores the consent's hash, its signature (SHA-256, PKCS#1, Base64) and the public key that checks it.</summary>
    Public Sub Sign(consent As DataRow)
        consent("Hash") = Hash(consent)
        consent("Signature") = Convert.ToBase64String(Key.SignData(SignedText(consent), "SHA256"))
        consent("PublicKey") = Key.ToXmlString(False)
    End Sub

    ''' <summary>Checks the stored signature of a consent with the public key stored beside it.</summary>
    Public Shared Function SignatureValid(consent As DataRow) As Boolean
        Try
            Using rsa As New RSACryptoServiceProvider()
                rsa.FromXmlString(consent("PublicKey").ToString())
                Return rsa.VerifyData(SignedText(consent), "SHA256", Convert.FromBase64String(consent("Signature").ToString()))
            End Using
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException
            Return False
        End Try
    End Function

End Class
