Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The crypto helper behind zyzt: Rijndael encryption and keyed MD5 hashes of strings, with the text
''' form (Base64 or hex) chosen by Encoding. Each call leaves its result in Content, or its error in
''' CryptoException and returns False.
''' </summary>
Public Class Sifreleme
    Public Enum Algorithm
        Rijndael
        MD5
    End Enum

    ''' <summary>
    ''' AsText and FromText choose on this, and FromText treats every value other than BASE_64 as
    ''' hex, so Encoding must be the same when decrypting as it was when encrypting.
    ''' </summary>
    Public Enum EncodingType
        BASE_64
        HEX
    End Enum

    Public Property EncryptionAlgorithm As Algorithm
    Public Property Encoding As EncodingType
    Public Property Key As String = ""
    Public Property Content As String = ""
    Public Property CryptoException As Exception

    ''' <summary>
    ''' Key alone fixes both key and IV. SHA-256 of its UTF-8 bytes gives the 32-byte key, and MD5
    ''' gives the 16-byte IV that matches Rijndael's default 128-bit block. The caller owns and
    ''' disposes the returned object.
    ''' </summary>
    Private Function Cipher() As RijndaelManaged
        Dim r As New RijndaelManaged
        Using sha As SHA256 = SHA256.Create(), md As MD5 = MD5.Create()
            r.Key = sha.ComputeHash(UTF8Encoding.UTF8.GetBytes(Key))
            r.IV = md.ComputeHash(UTF8Encoding.UTF8.GetBytes(Key))
        End Using
        Return r
    End Function

    Private Function AsText(data As Byte()) As String
        ' Hex comes out in upper case with no separators: bytes {10, 255} give "0A-FF", which
        ' becomes "0AFF".
        If Encoding = EncodingType.HEX Then Return BitConverter.ToString(data).Replace("-", "")
        Return Convert.ToBase64String(data)
    End Function

    Private Function FromText(text As String) As Byte()
        If Encoding = EncodingType.BASE_64 Then Return Convert.FromBase64String(text)
        ' Two characters are read per byte. "0AFF" gives i = 0 and 1, so "0A" = 10 and "FF" = 255.
        ' With an odd length the last character is dropped by the integer division.
        Return Enumerable.Range(0, text.Length \ 2).Select(Function(i) Convert.ToByte(text.Substring(i * 2, 2), 16)).ToArray()
    End Function

    Public Function EncryptString(text As String) As Boolean
        Try
            Using r = Cipher()
                Dim plain = UTF8Encoding.UTF8.GetBytes(text)
                Content = AsText(r.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length))
            End Using
            Return True
        Catch ex As Exception
            CryptoException = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Content is replaced only after the transform succeeds, so on a wrong Key or bad input it
    ''' still holds the input text.
    ''' </summary>
    Public Function DecryptString() As Boolean
        Try
            Using r = Cipher()
                Dim data = FromText(Content)
                Content = UTF8Encoding.UTF8.GetString(r.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
            End Using
            Return True
        Catch ex As Exception
            CryptoException = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The MD5 tag is 16 bytes, so Content gets 32 hex characters or 24 Base64 characters.
    ''' </summary>
    Public Function GenerateHash(text As String) As Boolean
        Try
            Using h As New HMACMD5(UTF8Encoding.UTF8.GetBytes(Key))
                Content = AsText(h.ComputeHash(UTF8Encoding.UTF8.GetBytes(text)))
            End Using
            Return True
        Catch ex As Exception
            CryptoException = ex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Encoding and EncryptionAlgorithm are not reset, so the next user of the shared instance
    ''' inherits them.
    ''' </summary>
    Public Sub Clear()
        Key = ""
        Content = ""
        CryptoException = Nothing
    End Sub
End Class

Public Module SifrelemeModul
    ''' <summary>The one shared crypto helper; each caller sets what it needs, then calls Clear.</summary>
    Public zyzt As New Sifreleme
End Module
