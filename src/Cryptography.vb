Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class Cryptography
    Public Sub New(Optional ByVal encryption_key As String = "")
        If encryption_key <> "" Then
            Me.EncryptionKey = encryption_key
        End If
    End Sub


    ''' <summary>
    ''' The encryption key for the algorithm
    ''' </summary>
    ''' <remarks>This generates the private key needed
    ''' by the Rijndael cryptography class.</remarks>
#Region "EncryptionKey Property"

    Public Property EncryptionKey() As String
        Get
            Return m_strKey
        End Get
        Set(value As String)
            Try
                m_strKey = value

                ' Hash the key so the derived bytes have
                ' a fixed length.
                Dim objSHA = New SHA256Managed()
                m_bytKey = objSHA.ComputeHash(objTextConverter.GetBytes(m_strKey))
                objSHA = Nothing

                If UBound(m_bytKey) < 0 Then Exit Property

                ' This next step goes above and beyond the call of duty
                ' but there could be valid reasons why you would want to
                ' manually create the private key and IV that is used
                ' by the actual encryptor and decryptor class.
                Dim bytPrivate(31) As Byte
                Dim bytPrivateIV(15) As Byte
                Dim intIVSkip As Integer = 5
                objRijndael.KeySize = 256

                Dim I As Integer = 0
                Dim II As Integer = 0
                Dim III As Integer = 0
                For I = 0 To UBound(bytPrivate)
                    bytPrivate(I) = m_bytKey(II)
                    If I > intIVSkip And I <= (UBound(bytPrivateIV) + intIVSkip) Then
                        bytPrivateIV(III) = m_bytKey(II)
                        III = III + 1
                    End If
                    II = II + 1
                    If II > UBound(m_bytKey) Then
                        II = 0
                    End If
                Next I

                objRijndael.Key = bytPrivate
                objRijndael.IV = bytPrivateIV

            Catch ex As Exception
                m_strKey = Nothing
            End Try

        End Set
    End Property


#End Region

    ''' <summary>
    ''' Encrypts clear text to it's respective
    ''' encrypted bytes.
    ''' </summary>
    ''' <param name="clear_text">The string to encrypt</param>
    ''' <returns>An array of bytes representing the
    ''' encrypted text.</returns>
    ''' <remarks>The clear text is encrypted using
    ''' the encryption key.</remarks>
#Region "Encrypt function"

    Public Function Encrypt(ByVal clear_text As String) As Byte()
        Dim bytData As Byte() = Nothing

        Try
            If m_strKey IsNot Nothing Then
                ' Setup our data
                Dim bytClearText = objTextConverter.GetBytes(clear_text)

                ' Setup our crypto objects
                Dim objCryptoTransform = objRijndael.CreateEncryptor()
                Dim objMemoryStream As New MemoryStream()
                Dim objCryptoStream As New CryptoStream(objMemoryStream, objCryptoTransform, CryptoStreamMode.Write)
                objCryptoStream.Write(bytClearText, 0, bytClearText.Length)
                objCryptoStream.FlushFinalBlock()

                bytData = objMemoryStream.ToArray()
                objMemoryStream = Nothing
            End If

        Catch ex As Exception
        End Try

        Return bytData
    End Function

#End Region

    ''' <summary>
    ''' Decrypts the array of bytes to clear text.
    ''' </summary>
    ''' <param name="encrypted_text">The byte array
    ''' containing the encrypted data.</param>
    ''' <returns>The original unencrypted string.</returns>
    ''' <remarks>The string is decrypted using the
    ''' encryption key.</remarks>
#Region "Decrypt function"

    Public Function Decrypt(ByVal encrypted_text As Byte()) As String
        Dim strClearText As String = Nothing

        Try
            If m_strKey IsNot Nothing Then
                ' Setup our crypto objects
                Dim objCryptoTransform = objRijndael.CreateDecryptor
                Dim objMemoryStream As New MemoryStream(encrypted_text)
                Dim objCryptoStream As New CryptoStream(objMemoryStream, objCryptoTransform, CryptoStreamMode.Read)
                Dim bytTemp As Byte() = New Byte(encrypted_text.Length - 1) {}
                objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
                strClearText = objTextConverter.GetString(bytTemp)
                StripEndNull(strClearText)
                objMemoryStream = Nothing
                objCryptoStream = Nothing
            End If

        Catch ex As Exception
        End Try

        Return strClearText
    End Function

#End Region

    ''' <summary>
    ''' Shorthand for converting an encrypted byte
    ''' array to a Base64 string.
    ''' </summary>
    ''' <param name="input_bytes">The encrypted bytes.</param>
    ''' <returns>A Base64 encoded string.</returns>
    ''' <remarks>Passes the call to the standard Base64
    ''' string converter.</remarks>
#Region "BytesToBase64 routine"

    Public Function BytesToBase64(ByVal input_bytes As Byte()) As String
        Dim strBase64 As String = Nothing

        Try
            ' Standard routine in VB.Net
            strBase64 = Convert.ToBase64String(input_bytes)

        Catch ex As Exception
        End Try

        Return strBase64
    End Function

#End Region

    ''' <summary>
    ''' Shorthand for converting a Base64 string
    ''' to an array of encrypted bytes.
    ''' </summary>
    ''' <param name="input_base64">The Base64 string.</param>
    ''' <returns>The encrypted bytes that the string
    ''' represents.</returns>
    ''' <remarks>Passes the call to the standard Base64
    ''' string converter.</remarks>
#Region "Base64ToBytes routine"

    Public Function Base64ToBytes(ByVal input_base64 As String) As Byte()
        Dim bytData As Byte() = Nothing

        Try
            ' Standard in VB.Net
            bytData = Convert.FromBase64String(input_base64)

        Catch ex As Exception
        End Try

        Return bytData
    End Function


#End Region

    ''' <summary>
    ''' Converts an array of encrypted bytes to
    ''' an Hex string.
    ''' </summary>
    ''' <param name="input_bytes">The encrypted bytes.</param>
    ''' <returns>An Hex string.</returns>
    ''' <remarks></remarks>
#Region "BytesToHexString routine"

    Public Function BytesToHexString(ByVal input_bytes As Byte()) As String
        Dim strHex As String = Nothing

        Try
            ' Each 2-didgits hex string represents
            ' a character.
            Dim objStringBuilder As New StringBuilder()
            For I As Integer = 0 To input_bytes.Length - 1
                objStringBuilder.AppendFormat("{0:x2}", input_bytes(I))
            Next
            strHex = objStringBuilder.ToString()
            objStringBuilder = Nothing

        Catch ex As Exception
        End Try

        Return strHex
    End Function


#End Region

    ''' <summary>
    ''' Converts an Hex string to an array of
    ''' encrypted bytes.
    ''' </summary>
    ''' <param name="input_hex_string">The Hex string.</param>
    ''' <returns>An array of encrypted bytes.</returns>
    ''' <remarks></remarks>
#Region "HexStringToBytes routine"

    Public Function HexStringToBytes(ByVal input_hex_string As String) As Byte()
        Dim bytlngencrypt As Byte() = Nothing

        Try
            ' Each 2-didgits hex string represents
            ' a character.
            Dim I As Integer = 0
            Dim II As Integer = 0
            bytlngencrypt = New Byte((input_hex_string.Length \ 2) - 1) {}
            While (input_hex_string.Length > (I + 1))
                Dim lngDecimal As Long = Convert.ToInt32(input_hex_string.Substring(I, 2), 16)
                bytlngencrypt(II) = Convert.ToByte(lngDecimal)
                I = I + 2
                II = II + 1
            End While

        Catch ex As Exception
        End Try

        Return bytlngencrypt
    End Function

#End Region

    ''' <summary>
    ''' One-way hash where you can compare two hashed
    ''' values to one another, but you can not reverse
    ''' the hash back to an original value.
    ''' </summary>
    ''' <param name="input">String value to be hashed</param>
    ''' <returns>The hashed value of the original string.</returns>
    ''' <remarks>The shortcoming of this method is the hash value
    ''' will be the same each time you hash the original.</remarks>
#Region "CreateMD5Hash function"

    Public Function CreateMD5Hash(ByVal input As String) As Byte()
        Dim bytHashValue As Byte() = Nothing

        Try
            Dim bytValueToHash As Byte() = objTextConverter.GetBytes(input)

            Dim objHash As New MD5CryptoServiceProvider()

            bytHashValue = objHash.ComputeHash(bytValueToHash)

        Catch ex As Exception
        End Try

        Return bytHashValue
    End Function

#End Region

    ''' <summary>
    ''' One-way hash where you can compare two hashed
    ''' values to one another, but you can not reverse
    ''' the hash back to an original value.
    ''' </summary>
    ''' <param name="input">String value to be hashed</param>
    ''' <returns>The hashed value of the original string.</returns>
    ''' <remarks>The shortcoming of this method is the hash value
    ''' will be the same each time you hash the original.</remarks>
#Region "CreateSHA1Hash function"

    Public Function CreateSHA1Hash(ByVal input As String) As Byte()
        Dim bytHashValue As Byte() = Nothing

        Try
            Dim bytValueToHash As Byte() = objTextConverter.GetBytes(input)

            Dim objHash As New SHA1CryptoServiceProvider()

            bytHashValue = objHash.ComputeHash(bytValueToHash)

        Catch ex As Exception
        End Try

        Return bytHashValue
    End Function

#End Region

    ''' <summary>
    ''' One-way hash where you can compare two hashed
    ''' values to one another, but you can not reverse
    ''' the hash back to an original value.
    ''' </summary>
    ''' <param name="input">String value to be hashed</param>
    ''' <returns>The hashed value of the original string.</returns>
    ''' <remarks>The shortcoming of this method is the hash value
    ''' will be the same each time you hash the original.</remarks>
#Region "CreateSHA256Hash function"

    Public Function CreateSHA256Hash(ByVal input As String) As Byte()
        Dim bytHashValue As Byte() = Nothing

        Try
            Dim bytValueToHash As Byte() = objTextConverter.GetBytes(input)

            Dim objHash As New SHA256Managed()

            bytHashValue = objHash.ComputeHash(bytValueToHash)

        Catch ex As Exception
        End Try

        Return bytHashValue
    End Function

#End Region

    ''' <summary>
    ''' One-way hash where you can compare two hashed
    ''' values to one another, but you can not reverse
    ''' the hash back to an original value.
    ''' </summary>
    ''' <param name="input">String value to be hashed</param>
    ''' <returns>The hashed value of the original string.</returns>
    ''' <remarks>The shortcoming of this method is the hash value
    ''' will be the same each time you hash the original.</remarks>
#Region "CreateSHA512Hash function"

    Public Function CreateSHA512Hash(ByVal input As String) As Byte()
        Dim bytHashValue As Byte() = Nothing

        Try
            Dim bytValueToHash As Byte() = objTextConverter.GetBytes(input)

            Dim objHash As New SHA1CryptoServiceProvider()

            bytHashValue = objHash.ComputeHash(bytValueToHash)

        Catch ex As Exception
        End Try

        Return bytHashValue
    End Function

#End Region

    ''' <summary>
    ''' Rijndael cryptography object.
    ''' </summary>
    ''' <remarks>This is instantiated on
    ''' initialization.</remarks>
#Region "objRijndael object"

    Private objRijndael As New RijndaelManaged()

#End Region

    ''' <summary>
    ''' String converter object.
    ''' </summary>
    ''' <remarks>This object is used to convert
    ''' the actual string to an array of bytes.
    ''' So the kiss of death here is if you change
    ''' this from Unicode to UTF-8 or change it at all.</remarks>
#Region "ObjTextConverter object"

    Private objTextConverter As New UnicodeEncoding()

#End Region

    ''' <summary>
    ''' Our private key used by the encryptor.
    ''' </summary>
    ''' <remarks>This is generated internally
    ''' in the EncryptionKey property.</remarks>
#Region "m_strKey String"

    Private m_strKey As String = Nothing

#End Region

    ''' <summary>
    ''' Our private encryption key used by the
    ''' cryptography object.
    ''' </summary>
#Region "m_bytKey Byte array"

    Private m_bytKey As Byte() = Nothing

#End Region

    ''' <summary>
    ''' Chops off trailing NULLs from the return
    ''' string from the decrypt method.
    ''' </summary>
    ''' <param name="input_string">The string
    ''' returned by the decryption process.</param>
    ''' <remarks>The is called internally by
    ''' the decrypt method.</remarks>
#Region "StripEndNull sub"

    Private Sub StripEndNull(ByRef input_string As String)
        Dim cUnicode As Char = Convert.ToChar(0)
        If input_string.Length > 0 And input_string.EndsWith(cUnicode.ToString) Then
            For I As Long = input_string.Length - 1 To 0 Step -1
                If input_string.Chars(I) <> cUnicode Then
                    input_string = input_string.Substring(0, I + 1)
                    Exit For
                End If
            Next
        End If
        Convert.ToString(input_string)
    End Sub

#End Region

End Class
