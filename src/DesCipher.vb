Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Public Class DesCipher

    Public Shared Function EncryptDes(ByVal SourceStr As String, ByVal myKey As String, ByVal myIV As String) As String '加密函数参数为需要加密的字符串、密钥、向量
        Dim MSReturnByte As Byte() = Encoding.Default.GetBytes(SourceStr)
        Dim myDes As New DESCryptoServiceProvider '密钥必须设置为8bytes
        ' Setting Key throws unless the UTF-8 bytes total exactly 8, so eight ASCII characters
        ' work but each non-ASCII character counts as several bytes.
        myDes.Key = UTF8Encoding.UTF8.GetBytes(myKey) '向量必须设置为8bytes
        myDes.IV = UTF8Encoding.UTF8.GetBytes(myIV)
        Dim ms As New MemoryStream
        Dim cs0 As New CryptoStream(ms, myDes.CreateEncryptor, CryptoStreamMode.Write)
        Dim sw As New StreamWriter(cs0)
        sw.Write(SourceStr)
        ' The writer is flushed first so its buffered text reaches the CryptoStream before
        ' FlushFinalBlock pads and encrypts the last block.
        sw.Flush()
        cs0.FlushFinalBlock()
        ms.Flush()
        ' GetBuffer can be longer than the written data, so only ms.Length bytes are encoded.
        EncryptDes = Convert.ToBase64String(ms.GetBuffer, 0, ms.Length) '将数据通过Base64位编码返回
    End Function
    Public Shared Function DecryptDes(ByVal SourceStr As String, ByVal myKey As String, ByVal myIV As String) As String '解密函数参数为需要解密的字符串、密钥、向量
        Dim myDesDecrypto As New DESCryptoServiceProvider
        ' These assignments are outside the Try, so a wrong-length key or IV throws to the caller
        ' instead of returning "".
        myDesDecrypto.Key = UTF8Encoding.UTF8.GetBytes(myKey)
        myDesDecrypto.IV = UTF8Encoding.UTF8.GetBytes(myIV)
        '用BASE64反解
        Try
            Dim DeSByte As Byte() = Convert.FromBase64String(SourceStr) '将Base64字符串转换为二进制数组
            Dim ms As New MemoryStream(DeSByte)
            Dim cs As New CryptoStream(ms, myDesDecrypto.CreateDecryptor, CryptoStreamMode.Read)
            Dim sr As New StreamReader(cs)
            DecryptDes = sr.ReadToEnd()
        Catch ex As Exception
            ' Bad Base64 or a padding error from a mismatched key ends here, the same result as
            ' empty plaintext.
            DecryptDes = ""
        End Try
    End Function
End Class
