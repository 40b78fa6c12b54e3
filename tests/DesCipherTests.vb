''' <summary>
''' Checks that DecryptDes reverses EncryptDes under the same two keys and returns an empty string,
''' not an exception, for non-Base64 text or a changed first key.
''' </summary>
Public Class DesCipherTests

    <Fact>
    Public Sub DecryptGivesBackWhatEncryptMadeAndNothingForForeignText()
        Dim secret As String = ppt2.DesCipher.EncryptDes("ppt2 licence 2026", "12345678", "abcdefgh")
        Assert.NotEqual("ppt2 licence 2026", secret)
        Assert.Equal("ppt2 licence 2026", ppt2.DesCipher.DecryptDes(secret, "12345678", "abcdefgh"))
        Assert.Equal("", ppt2.DesCipher.DecryptDes("not base64 at all", "12345678", "abcdefgh"))
        Assert.Equal("", ppt2.DesCipher.DecryptDes(secret, "87654321", "abcdefgh"))
    End Sub

End Class
