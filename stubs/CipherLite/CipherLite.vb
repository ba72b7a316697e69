' Stand-in for the Obviex CipherLite library: the two calls frmPrincipal.aquii makes to read
' conf.xml's Aqui (Encoder.Base64Decode, Rijndael.Decrypt). System.Security.Cryptography does the
' work. frmPrincipal.2.vb and frmPrincipal.4.vb also import the library's namespaces CipherLite and
' CipherLite.Streams (at the end of this file) but call nothing in them.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Obviex.CipherLite

    Public Class Encoder
        ''' <summary>The bytes that a Base64 text stands for.</summary>
        Public Shared Function Base64Decode(ByVal data As String) As Byte()
            Return Convert.FromBase64String(data)
        End Function
    End Class

    Public Class Rijndael
        ''' <summary>
        ''' Decrypts cipherBytes (Rijndael with 128-bit blocks, CBC, PKCS7 padding) into UTF-8 text.
        ''' The key, keySize bits, comes from passPhrase and saltValue through PasswordDeriveBytes with
        ''' hashAlgorithm and passwordIterations. An empty saltValue derives with no salt; an empty
        ''' initVector is a block of zero bytes. Bytes that are not such a text under these settings
        ''' raise CryptographicException.
        ''' </summary>
        Public Shared Function Decrypt(ByVal cipherBytes As Byte(), ByVal passPhrase As String, ByVal saltValue As String,
                                       ByVal keySize As Integer, ByVal passwordIterations As Integer,
                                       ByVal initVector As String, ByVal hashAlgorithm As String) As String
            Dim salt As Byte() = Encoding.UTF8.GetBytes(saltValue)
            Dim iv As Byte() = Encoding.UTF8.GetBytes(initVector)
            If iv.Length = 0 Then iv = New Byte(15) {}
            Using derive As New PasswordDeriveBytes(passPhrase, salt, hashAlgorithm, passwordIterations),
                  cipher As New RijndaelManaged()
                cipher.Mode = CipherMode.CBC
                cipher.Padding = PaddingMode.PKCS7
                ' PasswordDeriveBytes is marked obsolete, but it is the derivation that takes a hash
                ' name, an iteration count and an empty salt.
#Disable Warning BC40000
                Dim key As Byte() = derive.GetBytes(keySize \ 8)
#Enable Warning BC40000
                Using decryptor As ICryptoTransform = cipher.CreateDecryptor(key, iv),
                      source As New MemoryStream(cipherBytes),
                      plain As New CryptoStream(source, decryptor, CryptoStreamMode.Read),
                      reader As New StreamReader(plain, Encoding.UTF8)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Function
    End Class

End Namespace

' Nothing in them is called, so they hold no type. A namespace with no public type does not reach
' the assembly, so those two Imports lines give warning BC40056, which src's NoWarn lists.
Namespace CipherLite
End Namespace

Namespace CipherLite.Streams
End Namespace
