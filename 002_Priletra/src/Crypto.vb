Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Class Crypto
    ''' <summary>
    ''' Decodes the Base64 input, then decrypts it with Rijndael in CBC mode using the fixed key and
    ''' IV, and reads the plaintext as ASCII.
    ''' </summary>
    Shared Function Decrypt(ByVal prm_text_to_decrypt As String)
        Dim sEncryptedString As String = prm_text_to_decrypt 
        Dim myRijndael As RijndaelManaged = New RijndaelManaged

        myRijndael.Padding = PaddingMode.Zeros
        myRijndael.Mode = CipherMode.CBC
        myRijndael.KeySize = 256
        ' A 256-bit block is valid for Rijndael but not for AES, so the IV must also be 32 bytes.
        myRijndael.BlockSize = 256

        Dim key() As Byte
        Dim IV() As Byte

        key = System.Text.Encoding.ASCII.GetBytes("REPLACE_WITH_32_CHARACTER_KEY___")
        IV = System.Text.Encoding.ASCII.GetBytes("REPLACE_WITH_32_CHARACTER_IV____")
        Dim decryptor As ICryptoTransform = myRijndael.CreateDecryptor(key, IV)

        Dim sEncrypted As String = sEncryptedString

        Dim fromEncrypt() As Byte = Convert.FromBase64String(sEncrypted)

        Dim fromEncryptLength As Integer = fromEncrypt.Length
        Dim toEncrypt(fromEncryptLength) As Byte
        Dim msDecrypt As MemoryStream = New MemoryStream(fromEncrypt)
        Dim csDecrypt As CryptoStream = New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)

        ' Zero padding is not removed on decryption, so the buffer ends with null bytes after the
        ' plaintext.
        csDecrypt.Read(toEncrypt, 0, toEncrypt.Length)

        Dim strReturn As String = System.Text.Encoding.ASCII.GetString(toEncrypt)
        ' Removes those nulls, but any null characters inside the real plaintext are removed too.
        Return strReturn.Replace(vbNullChar, Nothing)
    End Function
End Class
