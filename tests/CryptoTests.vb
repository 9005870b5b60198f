''' <summary>
''' Exercises the Crypto module through round trips: files encrypted beside the original, strings
''' under a password, a key pair filled in through CreateKeys' ByRef arguments, URL encoding and
''' decoding, and password generation. The file test works in a fresh temp folder. It checks that a
''' wrong key throws CryptographicException and leaves the existing plain file as it was.
''' </summary>
Public Class CryptoTests

    <Fact>
    Public Sub EncryptFileThenDecryptFileRestoresTheFileBesideIt()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Dim f As String = Path.Combine(dir, "x.txt")
        File.WriteAllText(f, "1+2=3 secret")
        Crypto.EncryptFile(f, "keyHirakeGoma!")
        Assert.NotEqual("1+2=3 secret", File.ReadAllText(f & ".enc"))
        Crypto.DecryptFile(f & ".enc", "keyHirakeGoma!")
        ' DecryptFile writes its output under the original name with a leading underscore.
        Assert.Equal("1+2=3 secret", File.ReadAllText(Path.Combine(dir, "_x.txt")))
        ' DecryptFileT writes the text back under the name without .enc
        File.Delete(f)
        Crypto.DecryptFileT(f & ".enc", "keyHirakeGoma!")
        Assert.Equal("1+2=3 secret", File.ReadAllText(f))
        ' a wrong key fails, keeps the file of that name, and leaves no file open
        Assert.ThrowsAny(Of Security.Cryptography.CryptographicException)(Sub() Crypto.DecryptFileT(f & ".enc", "bad"))
        Assert.Equal("1+2=3 secret", File.ReadAllText(f))
        Assert.ThrowsAny(Of Security.Cryptography.CryptographicException)(Sub() Crypto.DecryptFile(f & ".enc", "bad"))
        ' Opening each file with FileShare.None fails if any handle is still open, so this shows
        ' that every call, failing ones included, closed its streams.
        For Each g As String In {f, f & ".enc", Path.Combine(dir, "_x.txt")}
            Using fs As New FileStream(g, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub StringsRoundTripWithDesAndRsa()
        Dim enc As String = Crypto.EncryptString("計算 1+2", "pw")
        Assert.NotEqual("計算 1+2", enc)
        Assert.Equal("計算 1+2", Crypto.DecryptString(enc, "pw"))
        Dim pub As String = "", priv As String = ""
        Crypto.CreateKeys(pub, priv)
        Assert.Equal("abc", Crypto.Decrypt(Crypto.Encrypt("abc", pub), priv))
    End Sub

    <Fact>
    Public Sub UrlEncodingAndDecoding()
        Assert.Equal("a+b%2B%E8%A8%88", Crypto.UrlEncodeUtf8("a b+計"))
        Assert.Equal("", Crypto.UrlEncodeUtf8(""))
        ' The surrogate pair is encoded as one four-byte UTF-8 sequence, not as two separate
        ' halves.
        Assert.Equal("%F0%9F%98%80%E8%A8%88", Crypto.UrlEncodeUtf8(ChrW(&HD83D) & ChrW(&HDE00) & "計"))
        ' Url_Encode gives lower-case hex and Url_EncodeX upper-case hex for the same input.
        Assert.Equal("a+b%2b%e8%a8%88", Crypto.Url_Encode("a b+計"))
        Assert.Equal("a+b%2B%E8%A8%88", Crypto.Url_EncodeX("a b+計"))
        Assert.Equal("a b+計", Crypto.Url_Decode("a+b%2B%E8%A8%88"))
    End Sub

    <Fact>
    Public Sub GeneratePasswordUsesDigitsAndLowerCaseLetters()
        Dim pw As String = Crypto.GeneratePassword(40)
        Assert.Equal(40, pw.Length)
        Assert.Matches("^[0-9a-z]+$", pw)
    End Sub

End Class
