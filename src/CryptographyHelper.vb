''' <summary>
''' Text front end of the Cryptography class: hashes and encrypts strings
''' and gives the result as text (hex when made with 1, otherwise Base64).
''' </summary>
Public Class CryptographyHelper
    Inherits Cryptography

    Private m_intTextFormat As Integer

    Public Sub New(ByVal text_format As Integer)
        m_intTextFormat = text_format
    End Sub

    ''' <summary>
    ''' Hashes the text: 1 = MD5, 2 = SHA1, 3 = SHA256, 4 = SHA512.
    ''' </summary>
    Public Function GetHash(ByVal input As String, ByVal hash_type As Integer) As String
        Select Case hash_type
            Case 1
                Return ToText(CreateMD5Hash(input))
            Case 2
                Return ToText(CreateSHA1Hash(input))
            Case 3
                Return ToText(CreateSHA256Hash(input))
            Case Else
                Return ToText(CreateSHA512Hash(input))
        End Select
    End Function

    ''' <summary>
    ''' Encrypts the text with the given key.
    ''' </summary>
    Public Overloads Function Encrypt(ByVal clear_text As String, ByVal encryption_key As String) As String
        EncryptionKey = encryption_key
        Return ToText(Encrypt(clear_text))
    End Function

    Private Function ToText(ByVal input_bytes As Byte()) As String
        If m_intTextFormat = 1 Then
            Return BytesToHexString(input_bytes)
        End If
        Return BytesToBase64(input_bytes)
    End Function
End Class
