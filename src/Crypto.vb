Imports System
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography


''' <summary>
''' Shared helpers for URL encoding and decoding, random passwords, DES encryption of files and
''' strings, and RSA encryption of strings; no state is kept between calls apart from the read-only
''' passwordChars alphabet. UrlEncodeUtf8 converts UTF-16 text to percent-escaped UTF-8 by hand,
''' while the Url_Encode, Url_EncodeX and Url_Decode overloads wrap HttpUtility with a named
''' encoding. Every DES method builds its own provider and derives both Key and IV from the UTF-8
''' bytes of the same text key through ResizeBytesArray, so EncryptFile pairs with DecryptFile or
''' DecryptFileT and EncryptString pairs with DecryptString only when both sides are given the same
''' key string. CreateKeys produces XML key strings: Encrypt takes the public one, and Decrypt needs
''' the one that includes the private parameters.
''' </summary>
Public Class Crypto

    'パスワード生成に用いる
    Private Shared ReadOnly passwordChars As String = _
        "0123456789abcdefghijklmnopqrstuvwxyz"

    ''' <summary>
    ''' Walks the string one UTF-16 unit at a time and writes into a preallocated buffer. A space
    ''' becomes "+", unreserved ASCII is copied, other ASCII becomes one %XX, and higher code points
    ''' become two, three or four %XX groups of UTF-8 bytes with uppercase hex. strSource is ByRef
    ''' but is only read.
    ''' </summary>
    Public Shared Function UrlEncodeUtf8(ByRef strSource As String) As String
        Dim curChar As Integer, UnicodeChar As Long
        Dim numChars As Integer = Len(strSource)

        If numChars = 0 Then
            UrlEncodeUtf8 = ""
            Exit Function
        End If

        Dim convChar As String
        ' A BMP character needs at most three escapes (9 chars) and a surrogate pair needs 12
        ' chars for two units, so numChars * 9 always fits; Left trims the unused tail at the end.
        convChar = StrDup(numChars * 9, Chr(0))
        Dim hexCode As String
        ' Template reused for every escape: only positions 2 and 3 are overwritten with the two
        ' hex digits.
        hexCode = "%00"
        Dim EscapeLength As Long
        ' 1-based position of the next free slot in convChar, so the output length is always
        ' EscapeLength - 1.
        EscapeLength = 1

        For curChar = 1 To numChars
            ' Values below zero are shifted by 65536, so every unit is handled in the range 0 to
            ' &HFFFF.
            UnicodeChar = AscW(Mid(strSource, curChar, 1))
            If UnicodeChar < 0 Then
                UnicodeChar = UnicodeChar + 65536
            End If
            ' The GoTo jumps straight to Next so no other branch sees the space.
            If UnicodeChar = &H20 Then
                'space
                Mid(convChar, EscapeLength, 1) = "+"
                EscapeLength += 1
                GoTo PassHexEscape
            End If

            ' Kept as-is: letters, digits, "@" (which &H40 includes), "*", "-", "." and "_";
            ' anything else in ASCII is escaped, e.g. "/" (&H2F) becomes "%2F".
            If UnicodeChar <= &H7F Then
                ' Use % hex escape code
                If (UnicodeChar >= &H40 And UnicodeChar <= &H5A) Or (UnicodeChar >= &H61 And UnicodeChar <= &H7A) Or (UnicodeChar >= &H30 And UnicodeChar <= &H39) _
              Or UnicodeChar = &H2A Or UnicodeChar = &H2D Or UnicodeChar = &H2E Or UnicodeChar = &H5F Then
                    Mid$(convChar, EscapeLength, 1) = Chr(UnicodeChar)
                    EscapeLength += 1
                Else
                    ' Hex gives a single digit below &H10, so a "0" is padded in front: tab (&H09)
                    ' becomes "%09".
                    If UnicodeChar > &HF Then
                        Mid(hexCode, 2, 2) = Hex(UnicodeChar)
                    Else
                        Mid(hexCode, 2, 1) = "0"
                        Mid(hexCode, 3, 1) = Hex(UnicodeChar)
                    End If
                    Mid(convChar, EscapeLength, 3) = hexCode
                    EscapeLength += 3
                End If

            ElseIf UnicodeChar >= &H80 And UnicodeChar <= &H7FF Then
                ' Double % hex escape code
                ' (Make 2 byte transform and continue)
                Mid(hexCode, 2, 2) = Hex(UnicodeChar \ 64 Or &HC0)
                ' First byte is 110xxxxx from the top five bits, second is 10xxxxxx from the low
                ' six: "é" (&HE9) gives &HE9\64 = 3 Or &HC0 = "%C3", then (&HE9 And &H3F) Or &H80
                ' = "%A9".
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

                Mid(hexCode, 2, 2) = Hex(UnicodeChar And &H3F Or &H80)
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

            ElseIf Char.IsSurrogatePair(strSource, curChar - 1) Then
                ' Quadruple % hex escape code
                ' (A surrogate pair is one code point: make 4 byte transform and continue)
                UnicodeChar = Char.ConvertToUtf32(strSource, curChar - 1)
                ' The pair test comes before the &H800 to &HFFFF branch, so a high surrogate with
                ' its partner takes this path; curChar - 1 turns the 1-based index into the
                ' 0-based one Char expects, and the extra step makes Next skip the low surrogate.
                ' A lone surrogate falls through to the three-byte branch.
                curChar += 1
                ' U+1F600 traced: \262144 gives 0 Or &HF0 = "%F0", bits 12-17 give &H1F Or &H80 =
                ' "%9F", bits 6-11 give &H18 Or &H80 = "%98", low six bits give "%80".
                Mid(hexCode, 2, 2) = Hex(UnicodeChar \ 262144 Or &HF0)
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

                Mid(hexCode, 2, 2) = Hex((UnicodeChar And &H3F000) \ 4096 Or &H80)
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

                Mid(hexCode, 2, 2) = Hex((UnicodeChar And &HFC0) \ 64 Or &H80)
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

                Mid(hexCode, 2, 2) = Hex(UnicodeChar And &H3F Or &H80)
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

            ElseIf UnicodeChar >= &H800 And UnicodeChar <= &HFFFF Then
                'Tripple % hex escape code
                ' (Make 3 byte transform and continue)
                Mid(hexCode, 2, 2) = Hex(UnicodeChar \ 4096 Or &HE0)
                ' U+3042 traced: \4096 gives 3 Or &HE0 = "%E3", then (&H3042 And &HFC0)\64 = 1
                ' gives "%81", and &H02 Or &H80 gives "%82".
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

                Mid(hexCode, 2, 2) = Hex((UnicodeChar And &HFC0) \ 64 Or &H80)
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3

                Mid(hexCode, 2, 2) = Hex(UnicodeChar And &H3F Or &H80)
                Mid(convChar, EscapeLength, 3) = hexCode
                EscapeLength += 3
            End If

PassHexEscape:
        Next curChar

        ' Drops the Chr(0) padding left after the last written position.
        If EscapeLength > 1 Then
            UrlEncodeUtf8 = Left(convChar, EscapeLength - 1)
        Else
            UrlEncodeUtf8 = ""
        End If
    End Function

    ''' <summary>
    ''' Encoding.GetEncoding throws for an unknown name. HttpUtility.UrlEncode writes lowercase hex
    ''' digits and "+" for a space.
    ''' </summary>
    Public Shared Function Url_Encode(ByVal sSrc As String, ByVal sEnc As String) As String


        '.Netの機能を使用してエンコード
        Url_Encode = System.Web.HttpUtility.UrlEncode(sSrc, System.Text.Encoding.GetEncoding(sEnc))

    End Function

    Public Shared Function Url_Encode(ByVal sSrc As String) As String


        '.Netの機能を使用してUTF-8でエンコード
        Url_Encode = Url_Encode(sSrc, "UTF-8")


    End Function
    ''' <summary>
    ''' Same output as Url_Encode with UTF-8, except the hex digits of each escape are uppercased,
    ''' e.g. "%e3%81%82" becomes "%E3%81%82"; letters outside escapes keep their case.
    ''' </summary>
    Public Shared Function Url_EncodeX(ByVal sSrc As String) As String

        '.Netの機能を使用してUTF-8でエンコード
        Dim tmp As String = Url_Encode(sSrc, "UTF-8")

        Dim ch1 As Integer, strCh As String
        Url_EncodeX = ""
        strCh = ""
        ch1 = 0

        '%エスケープ部分を大文字に変換
        Dim tmpLength As Integer = Len(tmp)
        For ch1 = 1 To tmpLength
            strCh = Mid(tmp, ch1, 1)
            If strCh = "%" Then
                Url_EncodeX = Url_EncodeX & UCase(Mid(tmp, ch1, 3))
                ' Together with Next, this skips the two hex digits already appended with the "%".
                ch1 = ch1 + 2
            Else
                Url_EncodeX = Url_EncodeX & strCh
            End If
        Next
    End Function

    ''' <summary>
    ''' The reverse of Url_Encode: "+" becomes a space and %XX bytes are decoded with the named
    ''' encoding.
    ''' </summary>
    Public Shared Function Url_Decode(ByVal sSrc As String, ByVal sEnc As String) As String


        'VB.Netの機能を使用してデコード
        Url_Decode = System.Web.HttpUtility.UrlDecode(sSrc, System.Text.Encoding.GetEncoding(sEnc))

    End Function

    Public Shared Function Url_Decode(ByVal sSrc As String) As String


        'VB.Netの機能を使用してUTF-8でデコード
        Url_Decode = Url_Decode(sSrc, "UTF-8")

    End Function

    ''' <summary>
    ''' ランダムなパスワード文字列を生成する
    ''' </summary>
    ''' <param name="length">生成する文字列の長さ</param>
    Public Shared Function GeneratePassword(ByVal length As Integer) As String

        ' A length of 0 gives an empty string; a negative length makes the StringBuilder
        ' constructor throw.
        Dim sb As New StringBuilder(length)
        Dim rng As New RNGCryptoServiceProvider()
        Dim buf As Byte() = New Byte(3) {}
        Dim i As Integer
        For i = 0 To length - 1

            rng.GetBytes(buf)
            ' Four random bytes read as an unsigned 32-bit value, taken modulo 36, give an index
            ' into the 36-character alphabet of digits and lowercase letters.
            Dim j As Integer = CInt(BitConverter.ToUInt32(buf, 0) Mod CUInt(passwordChars.Length))
            Dim c As Char = passwordChars.Chars(j)
            sb.Append(c)

        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' 指定されたファイルをDESで暗号化して保存する
    ''' </summary>
    ''' <param name="fileName">暗号化するファイル名</param>
    ''' <param name="key">共通鍵</param>
    Public Shared Sub EncryptFile(ByVal fileName As String, ByVal key As String)


        '暗号化するファイルを開く
        Dim fsIn As New System.IO.FileStream(fileName, _
            System.IO.FileMode.Open, System.IO.FileAccess.Read)

        'ファイルを読み込むためのByte配列を作成する
        Dim readBytes As Byte() = New Byte(fsIn.Length - 1) {}

        'ファイルから読み込む
        fsIn.Read(readBytes, 0, readBytes.Length)
        '閉じる
        fsIn.Close()

        '暗号化・復号オブジェクトの作成
        Dim desp As New System.Security.Cryptography _
            .DESCryptoServiceProvider()

        'キーと初期化ベクトルは8byte(64bit)なので、わりを食う
        'Stringからbyte配列に変換
        Dim bytesKey As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        ' DES needs 8-byte Key and IV: ResizeBytesArray fits the key bytes to that length, and the
        ' IV is built from the same bytes, so only the key string is needed to decrypt. The
        ' ciphertext goes to fileName + ".enc".
        desp.Key = ResizeBytesArray(bytesKey, desp.Key.Length)
        desp.IV = ResizeBytesArray(bytesKey, desp.IV.Length)

        '暗号化されたデータを書き込むファイルを開く
        Dim fsEnc As New System.IO.FileStream(fileName + ".enc", _
            System.IO.FileMode.Create, System.IO.FileAccess.Write)

        '暗号化する
        '書き込むCryptoStreamの作成
        Dim encStream As New System.Security.Cryptography.CryptoStream( _
            fsEnc, desp.CreateEncryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Write)

        '書き込む
        encStream.Write(readBytes, 0, readBytes.Length)

        '閉じる
        encStream.Close()
        fsEnc.Close()

    End Sub

    ''' <summary>
    ''' 指定されたファイルをDESで復号して保存する
    ''' </summary>
    ''' <param name="fileName">復号するファイル名</param>
    ''' <param name="key">共通鍵</param>
    Public Shared Sub DecryptFileT(ByVal fileName As String, ByVal key As String)

        '暗号・復号オブジェクトの作成
        Dim desp As New System.Security.Cryptography _
            .DESCryptoServiceProvider()

        'キーと初期化ベクトルは8byte(64bit)なので、わりを食う
        'Stringからbyte配列に変換
        Dim bytesKey As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        desp.Key = ResizeBytesArray(bytesKey, desp.Key.Length)
        desp.IV = ResizeBytesArray(bytesKey, desp.IV.Length)

        '復号する
        '暗号化されたファイルを開く
        Dim fsDecrypted As New System.IO.FileStream(fileName, _
            System.IO.FileMode.Open, System.IO.FileAccess.Read)
        '読み込むCryptoStreamの作成
        Dim decStream As New System.Security.Cryptography.CryptoStream( _
            fsDecrypted, desp.CreateDecryptor(), _
            Security.Cryptography.CryptoStreamMode.Read)

        '出力先のファイル名を決定する
        Dim decFileName As String

        ' Output name: a trailing ".enc" (any case, through ToLower) is stripped, so "a.txt.ENC"
        ' becomes "a.txt" and the source file's own name is written; any other name gets ".dec"
        ' appended.
        If fileName.ToLower().EndsWith(".enc") Then
            decFileName = _
                fileName.Substring(0, fileName.Length - 4)
        Else
            decFileName = fileName + ".dec"
        End If


        Dim writer As System.IO.StreamWriter = Nothing
        ' Decrypted bytes are read as Shift_JIS text and written back in Shift_JIS, so this
        ' variant suits text files, while DecryptFile copies raw bytes.
        Dim reader As New System.IO.StreamReader(decStream, Encoding.GetEncoding("sjis"))

        Try
            ' The text is read before the file is opened for writing: a wrong key throws in
            ' ReadToEnd, leaves a file of that name as it was, and the files are closed all the same.
            Dim text As String = reader.ReadToEnd()
            writer = New System.IO.StreamWriter(decFileName, False, Encoding.GetEncoding("sjis"))
            writer.Write(text)
            writer.Flush()
            ' Closing the reader also closes decStream and the file under it.
            reader.Close()
        Finally
            If writer IsNot Nothing Then writer.Close()
            fsDecrypted.Close()
        End Try
        decStream.Close()

    End Sub

    ''' <summary>
    ''' 指定されたファイルをDESで復号して保存する
    ''' </summary>
    ''' <param name="fileName">復号するファイル名</param>
    ''' <param name="key">共通鍵</param>
    Public Shared Sub DecryptFile(ByVal fileName As String, ByVal key As String)

        '暗号・復号オブジェクトの作成
        Dim desp As New System.Security.Cryptography _
            .DESCryptoServiceProvider()

        'キーと初期化ベクトルは8byte(64bit)なので、わりを食う
        'Stringからbyte配列に変換
        Dim bytesKey As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        desp.Key = ResizeBytesArray(bytesKey, desp.Key.Length)
        desp.IV = ResizeBytesArray(bytesKey, desp.IV.Length)

        '復号する
        '読み込むCryptoStreamの作成
        Dim fsDecrypted As New System.IO.FileStream(fileName, _
            System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim decStream As New System.Security.Cryptography.CryptoStream( _
            fsDecrypted, desp.CreateDecryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Read)

        '出力先のファイル名を決定する
        Dim decFileName As String

        If fileName.ToLower().EndsWith(".enc") Then
            decFileName = _
                fileName.Substring(0, fileName.Length - 4)
            ' InStrRev returns the 1-based position of the last separator, which as a 0-based
            ' Insert index falls just after it, so "_" prefixes the file name: "C:\data\a.txt"
            ' gives "C:\data\_a.txt". With no separator the result is 0 and "_a.txt" is produced.
            decFileName = decFileName.Insert(InStrRev(decFileName, IO.Path.DirectorySeparatorChar), "_")
        Else
            decFileName = fileName + ".dec"
        End If

        '復号されたファイルを保存するためのファイルを開く
        Dim fsDec As New System.IO.FileStream(decFileName, _
            System.IO.FileMode.Create, System.IO.FileAccess.Write)

        ' Decrypted data is copied in 256-byte chunks until Read returns 0.
        Dim bytes As Byte() = New Byte(255) {}
        Dim readSize As Integer
        Try
            Do
                '読み込む
                readSize = decStream.Read(bytes, 0, bytes.Length)
                If readSize > 0 Then
                    '書き込む
                    fsDec.Write(bytes, 0, readSize)
                End If
            Loop While readSize > 0
            '閉じる
            decStream.Close()
        Finally
            ' A wrong key throws in Read: the files are closed all the same.
            fsDecrypted.Close()
            fsDec.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fits any byte array to newSize. Shorter input is copied and the remaining bytes stay zero,
    ''' so 3 bytes into 8 leave positions 3-7 at 0. Longer input is folded cyclically, with byte i
    ''' XORed into position i mod newSize, so 10 bytes into 8 give newBytes(0) = b0 Xor b8 and
    ''' newBytes(1) = b1 Xor b9.
    ''' </summary>
    Private Shared Function ResizeBytesArray( _
        ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        'Byte配列から、指定された長さのByte配列を作成する
        '長いときは、新しい配列の長さになるまで繰り返し排他的
        '論理和をとっていく
        Dim newBytes As Byte() = New Byte(newSize - 1) {}
        Dim i As Integer
        If bytes.Length <= newSize Then
            For i = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next i
        Else
            Dim j As Integer = 0
            For i = 0 To bytes.Length - 1
                newBytes(j) = newBytes(j) Xor bytes(i)
                j += 1
                If j >= newBytes.Length Then
                    j = 0
                End If
            Next i
        End If
        Return newBytes
    End Function


    ''' <summary>
    ''' 文字列を暗号化する
    ''' </summary>
    ''' <param name="str">暗号化する文字列</param>
    ''' <param name="key">共通鍵</param>
    ''' <returns>暗号化された文字列</returns>
    Public Shared Function EncryptString(ByVal str As String, ByVal key As String) As String
        Dim bytesIn As Byte() = _
            System.Text.Encoding.UTF8.GetBytes(str)

        '暗号化された値を格納するためのByte配列
        Dim bytesEnc As Byte()

        '暗号・復号オブジェクトの作成
        Dim desp As New System.Security.Cryptography.DESCryptoServiceProvider()

        'キーと初期化ベクトルは8byte(64bit)なので、わりを食う
        'Stringからbyte配列に変換
        Dim bytesKey As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        desp.Key = ResizeBytesArray(bytesKey, desp.Key.Length)
        desp.IV = ResizeBytesArray(bytesKey, desp.IV.Length)

        '暗号化する

        'メモリストリームの作成
        Dim msEncStream As New System.IO.MemoryStream()
        '書き込むCryptoStreamの作成
        Dim encStream As New System.Security.Cryptography.CryptoStream( _
            msEncStream, desp.CreateEncryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Write)

        '書き込む
        encStream.Write(bytesIn, 0, bytesIn.Length)
        ' Writes the padded final block; without it ToArray would lack the last block. With the
        ' provider's default PKCS7 padding, a 5-byte input becomes 8 bytes and 12 Base64
        ' characters.
        encStream.FlushFinalBlock()

        'メモリストリームを取り出す
        bytesEnc = msEncStream.ToArray()

        '閉じる
        encStream.Close()
        msEncStream.Close()

        '文字列に変更して返す
        Return System.Convert.ToBase64String(bytesEnc)
    End Function
    ''' <summary>
    ''' 文字列をを復号する
    ''' </summary>
    ''' <param name="str">復号する文字列</param>
    ''' <param name="key">共通鍵</param>
    ''' <returns>復号された文字列</returns>
    Public Shared Function DecryptString(ByVal str As String, ByVal key As String) As String

        '暗号・復号オブジェクトの作成
        Dim desp As New System.Security.Cryptography.DESCryptoServiceProvider()

        'キーと初期化ベクトルは8byte(64bit)なので、わりを食う
        '文字列をStringからbyte配列に変換
        Dim bytesKey As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        desp.Key = ResizeBytesArray(bytesKey, desp.Key.Length)
        desp.IV = ResizeBytesArray(bytesKey, desp.IV.Length)

        'Base64で文字列をByte配列に戻す
        Dim bytesDec As Byte() = System.Convert.FromBase64String(str)

        '復号する
        'メモリストリームの作成
        Dim msDec As New System.IO.MemoryStream(bytesDec)
        '読み込むCryptoStreamの作成
        Dim decStream As New System.Security.Cryptography.CryptoStream( _
            msDec, desp.CreateDecryptor(), _
            System.Security.Cryptography.CryptoStreamMode.Read)

        'byte配列からStringにして返す
        Dim sr As New System.IO.StreamReader(decStream, System.Text.Encoding.UTF8)
        ' Decryption happens as the reader pulls data; a key that differs from the one given to
        ' EncryptString normally fails the padding check and throws CryptographicException here.
        Dim res As String = sr.ReadToEnd()

        '閉じる
        sr.Close()
        decStream.Close()
        msDec.Close()

        Return res

    End Function

    ''' <summary>
    ''' Both results are XML strings returned through ByRef parameters. ToXmlString(False) holds
    ''' only the modulus and exponent, while True adds the private parameters that Decrypt needs.
    ''' </summary>
    Public Shared Sub CreateKeys(ByRef publicKey As String, ByRef privateKey As String)
        'RSAのキーを作成する (2048 bit; Encrypt and Decrypt take any key size)
        Dim rsa As New Security.Cryptography.RSACryptoServiceProvider(2048)

        '結果をXML文字列で取得(公開鍵のみの場合はパラメータにFalseをセット)
        publicKey = rsa.ToXmlString(False)

        '結果をXML文字列で取得(秘密鍵も含める場合はパラメータにTrueをセット)
        privateKey = rsa.ToXmlString(True)
    End Sub

    Public Shared Function Encrypt(ByVal str As String, ByVal publicKey As String) As String
        '公開鍵で文字列を暗号化
        Dim rsa As New Security.Cryptography.RSACryptoServiceProvider()
        rsa.FromXmlString(publicKey)

        ' The False argument selects PKCS#1 v1.5 padding. A 2048-bit key takes at most 256 - 11 =
        ' 245 bytes of UTF-8 plaintext; longer input throws CryptographicException.
        Dim bytesCrypt As Byte() = rsa.Encrypt(System.Text.Encoding.UTF8.GetBytes(str), False)

        'Base64文字列にして返す
        Return Convert.ToBase64String(bytesCrypt)
    End Function

    Public Shared Function Decrypt(ByVal str As String, ByVal privateKey As String) As String
        '秘密鍵で文字列を復号
        Dim rsa As New Security.Cryptography.RSACryptoServiceProvider()
        rsa.FromXmlString(privateKey)

        ' Needs the same False padding as Encrypt, and an XML key made with ToXmlString(True); a
        ' public-only key cannot decrypt and throws.
        Dim bytesPlain As Byte() = rsa.Decrypt(Convert.FromBase64String(str), False)

        '返す
        Return System.Text.Encoding.UTF8.GetString(bytesPlain)
    End Function

End Class
