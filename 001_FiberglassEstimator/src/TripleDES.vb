''' <summary>
''' Triple DES encryption of text under the program's own key, which lives only in this class.
''' The key and IV are fixed, so the same text always gives the same bytes; mdiMain builds the
''' expected licensing code from them.
''' </summary>
Public Class TripleDES
    Private Shared ReadOnly TDesKey() As Byte = {&H75, &H5F, &H95, &H3E, &H77, &H30, &H38, &HF9, _
        &H6F, &HF2, &H60, &HDF, &H23, &HB7, &H69, &H86, &HD0, &H59, &H2B, &H76, &H3F, &HF2, &HBC, &H24}
    Private Shared ReadOnly TDesIV() As Byte = {&HA3, &H70, &H26, &HBA, &HEF, &H4F, &HF7, &HB7}

    ''' <summary>
    ''' Encrypts the UTF-8 bytes of the text in CBC mode with PKCS7 padding. The result is the
    ''' text's length rounded up to the next multiple of 8, so an 11-character text gives 16 bytes.
    ''' </summary>
    Public Function Encrypt(ByVal plaintext As String) As Byte()
        Using tdes As New System.Security.Cryptography.TripleDESCryptoServiceProvider
            tdes.Key = TDesKey
            tdes.IV = TDesIV
            tdes.Mode = System.Security.Cryptography.CipherMode.CBC
            tdes.Padding = System.Security.Cryptography.PaddingMode.PKCS7
            Dim plainBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(plaintext)
            Using encryptor As System.Security.Cryptography.ICryptoTransform = tdes.CreateEncryptor()
                Return encryptor.TransformFinalBlock(plainBytes, 0, plainBytes.Length)
            End Using
        End Using
    End Function
End Class
