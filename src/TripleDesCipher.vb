Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Encrypts and decrypts text with Triple DES using the key and IV held in the fields; SetKey and
''' SetIV must be called before use to replace them. Text is UTF-8 encoded before encryption and
''' decoded after decryption.
''' </summary>
Friend NotInheritable Class TripleDesCipher

    ' Placeholder key and IV; supply the application's own values.
    Private m_pEncryptionKey() As Byte = _
        {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8 _
        , &H9, &HA, &HB, &HC, &HD, &HE, &HF, &H10 _
        , &H11, &H12, &H13, &H14, &H15, &H16, &H17, &H18}

    Private m_pInitVector() As Byte = _
        {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}

    ''' <summary>
    ''' Stores the array reference as given; Triple DES accepts 16- or 24-byte keys.
    ''' </summary>
    Friend Sub SetKey(key() As Byte)
        m_pEncryptionKey = key
    End Sub

    ''' <summary>
    ''' Triple DES uses an 8-byte IV.
    ''' </summary>
    Friend Sub SetIV(vector() As Byte)
        m_pInitVector = vector
    End Sub

    Friend Function EncryptString(data As String) As Byte()
        On Error Resume Next
        EncryptString = EncryptData(data)
    End Function

    Friend Function DecryptBytes(data() As Byte) As String
        On Error Resume Next
        Return DecryptData(data)
    End Function

    Friend Function EncryptToString(data As String) As String
        On Error Resume Next
        Dim e As Byte() = EncryptData(data)
        Dim sResult As New StringBuilder
        ' Each cipher byte becomes one character through Chr; DecryptString undoes this with Asc,
        ' so the string must reach it unchanged.
        For n = 0 To UBound(e)
            sResult.Append(Chr(e(n)))
        Next
        Return sResult.ToString
    End Function

    Friend Function DecryptString(data As String) As String
        On Error Resume Next
        ' One byte per character; an empty string yields a zero-length array.
        Dim b(data.Length - 1) As Byte
        For n = 0 To data.Length - 1
            b(n) = CByte(Asc(CChar(data.Substring(n, 1))))
        Next
        Return DecryptData(b)
    End Function

    Private Function EncryptData(strData As String) As Byte()
        On Error Resume Next
        Dim bBuff As Byte()
        Dim encoding = New UTF8Encoding
        bBuff = encoding.GetBytes(strData)
        Dim desEncrypt = New TripleDESCryptoServiceProvider
        ' The provider's default CBC mode with PKCS7 padding rounds output up to whole 8-byte
        ' blocks: 5 UTF-8 bytes give 8, and 8 give 16.
        Dim ctCrypt = desEncrypt.CreateEncryptor(m_pEncryptionKey, m_pInitVector)
        Dim sOutData As Byte()
        Dim msOutput = New MemoryStream
        Dim csOutput = New CryptoStream(msOutput, ctCrypt, CryptoStreamMode.Write)
        csOutput.Write(bBuff, 0, bBuff.Length)
        ' FlushFinalBlock writes the padded last block; without it the stream would lack the final
        ' bytes.
        csOutput.FlushFinalBlock()
        ' The stream is rewound so the whole result can be read from the start.
        msOutput.Position = 0
        ReDim sOutData(CInt(msOutput.Length) - 1)
        msOutput.Read(sOutData, 0, CInt(msOutput.Length))
        csOutput.Close()
        Return sOutData
    End Function

    Private Function DecryptData(bData As Byte()) As String
        On Error Resume Next
        Dim encoding = New UTF8Encoding
        Dim desEncrypt = New TripleDESCryptoServiceProvider
        Dim ctCrypt = desEncrypt.CreateDecryptor(m_pEncryptionKey, m_pInitVector)
        Dim sOutData As Byte()
        Dim msOutput = New MemoryStream
        Dim csOutput = New CryptoStream(msOutput, ctCrypt, CryptoStreamMode.Write)
        csOutput.Write(bData, 0, bData.Length)
        ' Padding is removed here, so the plaintext length is known only after this call.
        csOutput.FlushFinalBlock()
        msOutput.Position = 0
        ReDim sOutData(CInt(msOutput.Length) - 1)
        msOutput.Read(sOutData, 0, CInt(msOutput.Length))
        csOutput.Close()
        encoding = New UTF8Encoding
        Return encoding.GetString(sOutData)
    End Function

End Class
