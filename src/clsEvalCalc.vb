' Numeric functions for an expression evaluator: prime factors, extremes and statistics over
' sequences, vector and matrix arithmetic, and digit-by-digit decimal arithmetic on number
' strings. Most methods pass a sequence written as text to AnalSeq, then read the count from
' seq(0) and the values from seq(1) onward; for matrices, seqRow and seqCol give the shape. Each
' AnalSeq call overwrites seq, so two-operand methods copy the first operand into local arrays
' before parsing the second. Every method returns a Double. Several also write a formatted text
' result into answer, such as "{1 2 : 3 4}", with " :" between rows. On rejected input a method
' sets answer to ER and appends a message to errMsg.
Partial Public Class clsEvalCalc

    ''' <summary>
    ''' Marker placed in answer whenever a method rejects its input; the Double returned in that
    ''' case is whatever the method had assigned, often the default 0.
    ''' </summary>
    Const ER As String = "ERROR"

    ''' <summary>
    ''' Shared parse buffer filled by AnalSeq: element 0 holds the count as text, and elements 1 to
    ''' n hold the values. Each call replaces it, so values must be copied out before the next
    ''' AnalSeq.
    ''' </summary>
    Public seq As List(Of String)
    ''' <summary>
    ''' Text form of the last result, braces included, or ER after a rejection.
    ''' </summary>
    Private answer As String
    ''' <summary>
    ''' Upper bound on the number of decimal places LDiv accepts.
    ''' </summary>
    Public maxScale As Integer
    ''' <summary>
    ''' Accumulates messages with += and vbCrLf; nothing here clears it, so messages from successive
    ''' calls pile up.
    ''' </summary>
    Private errMsg As String

    ''' <summary>
    ''' Matrix shape read right after AnalSeq; MatMult uses both, while MatAdd and ScalarMult use
    ''' only the column count to place row separators.
    ''' </summary>
    Private seqRow As Integer
    Private seqCol As Integer

    '大域変数
    Public Shared var() As Double
    ''' <summary>
    ''' These arrays and var above are shared by every instance; AtoZ and StrAtoZ read them at an
    ''' index wrapped into 1 to 26.
    ''' </summary>
    Public Shared varStr() As String

#Region "素因数分解 PRM"
    '素因数分解
    Public Function PRM(ByVal x As Double) As Double
        Dim p As Double = 1
        Dim ans As Double

        Const errMsg0 As String = " : PRM"

        ' Only the integer part is factored.
        x = Int(x)
        '最小の素数を逐次抽出
        p = 1
        ' Trial division stops at the square root. If no p returns 0 from MODL up to that point, x
        ' itself is the answer. For x = 0 the loop never runs and 0 is returned.
        Do While p <= Math.Sqrt(x)
            p += 1
            If MODL(x, p) = 0 Then
                ans = p
                Exit Do
            Else
                ' Provisional answer: x is kept whenever the current p fails, so leaving the loop
                ' without a hit returns x.
                ans = x
            End If
        Loop

        Return ans

    End Function

#End Region

#Region "素因数分解 PRMS"
    '素因数列
    Public Function PRMS(ByVal x As Double) As Double
        Dim v As Double
        Dim ans As Double
        Dim ansStr As String = ""

        Const errMsg0 As String = " : PRMS"

        x = Int(x)
        '素因数列のバッファから一時表示
        If x <= 0 Then
            ' Non-positive input is rejected before PRM is called, so the division loop below
            ' never sees 0.
            answer = ER
            errMsg += " 引数が許される範囲ではありません : PEMS" & vbCrLf
        Else
            ' Peels off the factor PRM returns and divides it out, until x reaches 1. The body
            ' runs at least once, so the last factor is always set.
            Do
                v = PRM(x)
                x = x / v
                ansStr = ansStr & " * " & v
            Loop While x <> 1

            ' Mid(…, 3) drops the leading " *", giving for example "{2 * 2 * 3}" when the factors
            ' are 2, 2 and 3. The returned Double is the last factor extracted.
            answer = "{" & LTrim(Mid(ansStr, 3)) & "}"
            ans = v
        End If

        Return ans

    End Function

#End Region

#Region "最大値 MAXS"
    Public Function MAXS(ByVal smp As String) As Double

        Dim i As Integer
        Dim n As Integer
        Dim ans As Double

        AnalSeq(smp)
        ' The count comes from seq(0) as text; the scan starts from seq(1) and compares elements 2
        ' to n against it. For {3 7 5} the result is 7.
        n = Val(seq(0))

        ans = Val(seq(1))
        For i = 2 To n
            If Val(seq(i)) > ans Then
                ans = Val(seq(i))
            End If
        Next

        Return ans

    End Function
#End Region

#Region "最小値 MINS"
    Public Function MINS(ByVal smp As String) As Double

        Dim i As Integer
        Dim n As Integer
        Dim ans As Double

        AnalSeq(smp)
        ' Same scan as MAXS with the comparison reversed; for {3 7 5} the result is 3.
        n = Val(seq(0))

        ans = Val(seq(1))
        For i = 2 To n
            If Val(seq(i)) < ans Then
                ans = Val(seq(i))
            End If
        Next

        Return ans

    End Function
#End Region

#Region "X of Sgm回帰 StSgmX"
    Public Function StSgmX(ByVal smpX As String) As Double

        Dim i As Integer
        Dim n As Integer
        Dim v As Double
        Dim ans As Double

        Const errMsg0 As String = " : StSgmX"

        AnalSeq(smpX)
        ' An empty sequence sets ER and returns 0; otherwise the plain sum is returned, e.g. {2 4
        ' 9} gives 15.
        n = Val(seq(0))

        If n = 0 Then
            answer = ER
            errMsg += " サンプル数が不適です． : StSgmX" & vbCrLf
        Else
            v = 0.0#
            For i = 1 To n
                v = v + Val(seq(i))
            Next
            ans = v
        End If

        Return ans

    End Function

#End Region

#Region "標本平均 StAvr"
    Public Function StAvr(ByVal smp As String) As Double
        Dim n As Integer
        Dim v As Double
        Dim ans As Double

        Const errMsg0 As String = " : StAvr"

        ' StSgmX has just run AnalSeq on the same text, so seq(0) still holds this sample's count.
        ' Parsing anything else between these two lines would break the mean. Example: {2 4 9}
        ' gives 15 / 3 = 5.
        v = StSgmX(smp)
        n = Val(seq(0))

        If n = 0 Then
            answer = ER
            errMsg += " サンプル数が不適です． : StAvr" & vbCrLf
        Else
            ans = v / n
        End If

        Return ans

    End Function
#End Region

#Region "標本数 StNum"
    Public Function StNum(ByVal smp As String) As Double
        Dim n As Integer
        Dim ans As Double

        Const errMsg0 As String = " : StNum"

        AnalSeq(smp)
        n = Val(seq(0))

        ' answer is cleared so that a successful count leaves no earlier text behind.
        answer = ""
        If n = 0 Then
            answer = ER
            ans = 0.0#
            errMsg += " サンプル数が不適です． : StNum" & vbCrLf
        Else
            ans = n
        End If

        Return ans

    End Function
#End Region

#Region "標本の標準偏差 StSg"
    ''' <summary>
    ''' m selects the divisor: 0 gives the population deviation (divide by n), while ±1 gives the
    ''' sample deviation (divide by n − 1). Any other value is rejected after the sums are built.
    ''' </summary>
    Public Function StSg(ByVal m As Double, ByVal SmpX As String) As Double
        Dim n As Integer
        Dim x As Double
        Dim sx As Double
        Dim sxx As Double
        Dim sg As Double
        Dim i As Integer
        Dim ans As Double

        Const errMsg0 As String = " : StSg"

        AnalSeq(SmpX)
        n = Val(seq(0))

        ' A sample (m = ±1) needs two values, as it divides by n - 1.
        If n = 0 Or (n = 1 And (m = -1 Or m = 1)) Then
            answer = ER
            errMsg += " サンプル数が不適です． : StSg1" & vbCrLf
            Exit Function
        End If

        ' One pass collects the sum and the sum of squares. The variance is then sxx − sx²/n. For
        ' {2 4 6}: sx = 12 and sxx = 56, so the numerator is 8. m = 0 gives √(8/3) ≈ 1.633, and m
        ' = 1 gives √(8/2) = 2.
        sx = 0.0#
        sxx = 0.0#
        For i = 1 To n
            x = Val(seq(i))
            sx = sx + x
            sxx = sxx + x * x
        Next

        If m = 0 Then
            sg = Math.Sqrt((sxx - sx * sx / n) / n)
        ElseIf m = -1 Or m = 1 Then
            sg = Math.Sqrt((sxx - sx * sx / n) / (n - 1))
        Else
            answer = ER
            errMsg += " 母数が不適です． : StSg2" & vbCrLf
            ' Exit Function here returns the Double default 0 along with ER.
            Exit Function
        End If

        ans = sg

        Return ans

    End Function

#End Region

#Region "Sgm回帰 x^2 StSgmSquX"
    Public Function StSgmSquX(ByVal smpX As String) As Double

        Dim i As Integer
        Dim n As Integer
        Dim x As Double
        Dim v As Double
        Dim ans As Double

        Const errMsg0 As String = " : StSgmSquX"

        AnalSeq(smpX)
        ' Sum of squares of the sequence; for {1 2 3} this gives 1 + 4 + 9 = 14.
        n = Val(seq(0))

        If n = 0 Then
            answer = ER
            errMsg += " サンプル数が不適です． : StSgmSquX" & vbCrLf
        Else
            v = 0.0#
            For i = 1 To n
                x = Val(seq(i))
                v = v + x * x
            Next
            ans = v
        End If

        Return ans

    End Function

#End Region

#Region "Sgm回帰 xy StSgmXy"
    Public Function StSgmXY(ByVal smpX As String, ByVal smpY As String) As Double
        Dim i As Integer
        Dim m As Integer
        Dim n As Integer
        Dim v As Double
        Dim x() As Double
        Dim y() As Double
        Dim ans As Double

        Const errMsg0 As String = " : StSgmXY"

        AnalSeq(smpX)
        n = Val(seq(0))

        If n = 0 Then
            answer = ER
            errMsg += " サンプル数が不適です． : StSgmXY1" & vbCrLf
            Exit Function
        Else
            ' X is copied into x() because the AnalSeq call on Y below overwrites seq.
            ReDim x(n)
            For i = 1 To n
                x(i) = Val(seq(i))
            Next
        End If
        AnalSeq(smpY)
        m = Val(seq(0))
        ' Both sequences must be non-empty and of equal length, or the paired loop would index
        ' past one of the arrays.
        If m = 0 Or Not (n = m) Then
            answer = ER
            errMsg += " サンプル数が不適です． : StSgmXY2" & vbCrLf
            Exit Function
        Else
            ReDim y(m)
            For i = 1 To m
                y(i) = Val(seq(i))
            Next
        End If

        ' Sum of pairwise products; X {1 2 3} and Y {4 5 6} give 4 + 10 + 18 = 32.
        v = 0.0#
        For i = 1 To m
            v = v + x(i) * y(i)
        Next
        ans = v

        Return ans
    End Function

#End Region

#Region "コリレーション  Correlation"
    Private Function Correlation(ByVal matX As String, ByVal matY As String) As Double
        Dim i As Integer
        Dim m As Integer
        Dim n As Integer
        Dim ans As Double
        Dim x As Double = 0.0#
        Dim sx As Double
        Dim sx2 As Double
        Dim sd2 As Double
        Dim c(), d() As Double
        Dim sd As Double = 0.0#
        Const errMsg0 As String = " : Correlation"


        sx2 = 0.0#
        sd2 = 0.0#
        sx = 0.0#

        ' matX
        AnalSeq(matX)
        m = Val(seq(0))
        If m = 0 Then
            answer = ER
            errMsg += " 成分数が不適です． : MatAdd1" & vbCrLf
            Exit Function
        Else
            ' The first sequence is copied out before the second AnalSeq replaces seq.
            ReDim c(m)
            For i = 1 To m
                c(i) = Val(seq(i))
            Next
        End If


        ' matY
        AnalSeq(matY)
        n = Val(seq(0))
        If n = 0 Or Not (m = n) Then
            answer = ER
            errMsg += " 成分数が不適です． : MatAdd2" & vbCrLf
            Exit Function
        Else
            ReDim d(n)
            For i = 1 To n
                d(i) = Val(seq(i))
            Next
        End If


        ' Accumulates both sums, both sums of squares and the cross sum in one pass. The
        ' population moments are then formed below.
        For i = 1 To n
            x = x + c(i)
            sd = sd + d(i)
            sx2 = sx2 + c(i) * c(i)
            sd2 = sd2 + d(i) * d(i)
            sx = sx + c(i) * d(i)

        Next

        ' After these lines x and sd hold the two means, sx2 and sd2 the variances, and sx the
        ' covariance. Example: c {1 2 3} and d {2 4 6} give means 2 and 4, variances 2/3 and 8/3,
        ' and covariance 4/3. The result is then (4/3)/√(16/9) = 1.
        x /= n
        sd /= n
        sx2 = sx2 / n - x * x
        sd2 = sd2 / n - sd * sd
        sx = sx / n - x * sd
        ' If either sequence is constant, its variance is 0. The Double division then yields NaN
        ' or an infinity rather than setting ER.
        ans = sx / Math.Sqrt(sx2 * sd2)


        Return ans
    End Function

#End Region

#Region "行列スカラー加算 MatAdd"
    Private Function MatAdd(ByVal matX As String, ByVal matY As String) As Double
        Dim i As Integer
        Dim m As Integer
        Dim n As Integer
        Dim col As Integer
        Dim a() As Double
        Dim b() As Double

        Const errMsg0 As String = " : MatAdd"

        AnalSeq(matX)
        m = Val(seq(0))
        ' The column count must be captured now, before AnalSeq(matY) changes seqCol; it decides
        ' where row separators go in the output.
        col = seqCol
        If m = 0 Then
            answer = ER
            errMsg += " 成分数が不適です． : MatAdd1" & vbCrLf
            Exit Function
        Else
            ReDim a(m)
            For i = 1 To m
                a(i) = Val(seq(i))
            Next
        End If
        AnalSeq(matY)
        n = Val(seq(0))
        ' Only total element counts are compared, so any two inputs with the same number of
        ' elements are added position by position.
        If n = 0 Or Not (m = n) Then
            answer = ER
            errMsg += " 成分数が不適です． : MatAdd2" & vbCrLf
            Exit Function
        Else
            ReDim b(n)
            For i = 1 To n
                b(i) = Val(seq(i))
            Next
        End If

        answer = ""
        For i = 1 To m
            a(i) += b(i)
            ' A " :" follows every col-th element except the last, restoring the row layout. With
            ' col = 2, {1 2 : 3 4} plus {10 20 : 30 40} gives "{11 22 : 33 44}".
            answer = answer & Space(1) & a(i)
            If Not i = m And i Mod col = 0 Then answer += " :"
        Next
        answer = "{" & LTrim(answer) & "}"

        ' The element count is returned; the sum itself is only in answer.
        Return m
    End Function

#End Region

#Region "行列スカラー乗算 MatMult"
    Private Function MatMult(ByVal matX As String, ByVal matY As String) As Double
        Dim i As Integer
        Dim m As Integer
        Dim m0 As Integer
        Dim n As Integer
        Dim n0 As Integer
        Dim j As Integer
        Dim tmp As Double
        Dim e(,), f(,), g(,) As Double

        Const errMsg0 As String = " : MatMult"

        AnalSeq(matX)
        m = Val(seq(0))
        ' The shape of X is taken from seqRow and seqCol right after parsing it. The elements fill
        ' e row by row, with m reused as a running index into seq.
        m0 = seqRow
        n0 = seqCol
        If m = 0 Then
            answer = ER
            errMsg += " 成分数が不適です． : MatMult1" & vbCrLf
            Exit Function
        Else
            ReDim e(m0, n0)
            m = 1
            For i = 1 To m0
                For j = 1 To n0
                    e(i, j) = Val(seq(m))
                    m = m + 1
                Next
            Next
        End If
        AnalSeq(matY)
        m = Val(seq(0))
        ' Y's column count is inferred by dividing its element count by X's column count. Y is
        ' accepted only when that division is exact. For X 2×3 and Y with 6 elements, Y becomes
        ' 3×2 and the product is 2×2; a Y with 7 elements gives n = 2 and 7 ≠ 6, so ER is set.
        n = m \ n0
        If m = 0 Or Not (m = n0 * n) Then
            answer = ER
            errMsg += " 成分数が不適です． : MatMult2" & vbCrLf
            Exit Function
        Else
            ReDim f(n0, n), g(m0, n)
            m = 1
            For i = 1 To n0
                For j = 1 To n
                    f(i, j) = Val(seq(m))
                    m = m + 1
                Next
            Next
        End If

        ' Standard row-by-column product, g(i, j) = Σ e(i, m)·f(m, j), with m now serving as the
        ' summation index.
        For i = 1 To m0
            For j = 1 To n
                tmp = 0.0#
                For m = 1 To n0
                    tmp = tmp + e(i, m) * f(m, j)
                Next
                g(i, j) = tmp
            Next
        Next

        answer = ""
        For i = 1 To m0
            For j = 1 To n
                answer = answer & Space(1) & g(i, j)
            Next
            ' Rows of the result are separated by " :", except after the last row.
            If Not (i = m0) Then answer += " :"
        Next
        answer = "{" & LTrim(answer) & "}"

        ' The inner dimension n0 is returned; the product matrix is only in answer.
        Return n0
    End Function

#End Region

#Region "大域変数に依らぬA〜Z AtoZ"
    Public Function AtoZ(ByVal x As Double) As Double
        Dim ans As Double

        ' Wraps any index into 1 to 26: values outside that range are reduced modulo 26 with Int,
        ' which floors, and a remainder of 0 maps to 26. Examples: 27 gives 1, 52 gives 26, and −1
        ' gives −1 − (−1)·26 = 25.
        If x < 1 Or 26 < x Then x = x - Int(x / 26) * 26
        If x = 0 Then x = 26
        ans = var(Int(x))

        Return ans
    End Function
#End Region

#Region "大域変数に依らぬA〜Z AtoZ$"
    Public Function StrAtoZ(ByVal x As Double) As String

        Dim ans As String

        ' Same wrapping as AtoZ, applied to the string table.
        If x < 1 Or 26 < x Then x = x - Int(x / 26) * 26
        If x = 0 Then x = 26
        ans = varStr(Int(x))

        Return ans
    End Function

#End Region

#Region "文字列から有効桁数を除く GetLengths"
    ''' <summary>
    ''' Both parameters are ByRef. strs loses its decimal point, intLength receives the number of
    ''' digits before the point, and the return value is the digit count without the point. Example:
    ''' "12.345" becomes "12345", with intLength 2 and a return of 5. "7" is handled as "7.", giving
    ''' "7" with intLength 1 and a return of 1.
    ''' </summary>
    Public Function GetLengths(ByRef strs As String, ByRef intLength As Integer) As Integer
        Dim lenTmp As Integer

        If InStr(strs, ".") = 0 Then
            strs = strs & "."
        End If

        lenTmp = Len(strs) - 1              '小数点を除く長さ
        intLength = InStr(strs, ".") - 1    '小数点の位置
        strs = Left(strs, intLength) & Right(strs, lenTmp - intLength)

        GetLengths = lenTmp

    End Function
#End Region

#Region "0を削る"
    Public Function CutZero(ByVal strNum As String) As String

        Dim ans As String
        Dim i As Integer
        Dim intLen As Integer

        ans = strNum
        ' Appending a point to whole numbers makes the trailing-zero loop stop at the point, so
        ' the zeros of "120" are kept.
        If InStr(ans, ".") = 0 Then ans = ans & "."     '.がない

        intLen = Len(ans)

        '末尾のゼロの位置
        i = intLen
        ' Walks back over trailing zeros; on reaching the point it steps past it and stops,
        ' dropping a point with nothing after it. Example: "0012.500" becomes "0012.5".
        Do While Mid(ans, i, 1) = "0" Or Mid(ans, i, 1) = "."
            If Mid(ans, i, 1) = "." Then
                i -= 1
                Exit Do
            End If
            i = i - 1
        Loop
        ans = Left(ans, i)
        intLen = Len(ans)
        '先頭のゼロの位置
        i = 1
        ' Skips leading zeros but stops when the next character is the point. Thus "0012.5"
        ' becomes "12.5", while "000.25" becomes ".25".
        Do While Mid(ans, i, 1) = "0"
            i += 1
            If Mid(ans, i, 1) = "." Then Exit Do
        Loop
        ans = Right(ans, intLen - i + 1)
        ' Input such as "0.0" is cut to nothing here, so "0" is returned instead.
        If ans = "" Then ans = "0"

        CutZero = ans
    End Function
#End Region

#Region "アイテムの足し算と引き算 LAddSub"
    Public Function LAddSub(ByVal oprd As Double, _
                            ByVal strX As String, ByVal strY As String) As Double
        Dim i As Integer
        Dim lenDisg As Integer
        Dim lenDize As Integer
        Dim imax As Integer
        Dim strZ As String
        Dim lenx As Integer
        Dim leny As Integer
        Dim lenz As Integer
        Dim lenDec As Integer
        Dim lenDif As Integer
        Dim a() As Integer
        Dim b() As Integer
        Dim c() As Integer
        Dim sgn As Double
        Dim sgnStr As String
        Dim sXn As String
        Dim sYn As String
        Dim ans As Double
        Const errMsg0 As String = "LAddSub"

        LAddSub = 0

        If strX = "" Or strY = "" Then
            errMsg = errMsg & "引数が不適 {} : LAddSub" & vbCrLf
            answer = ER
            Exit Function
        End If

        sgn = oprd
        ' oprd must be exactly +1 for addition or −1 for subtraction.
        If ABS(sgn) <> 1 Then
            answer = ER
            errMsg += " 引数が不適 ±1 : LAddSub" & vbCrLf
            Exit Function
        End If

        ' The sign of the result is taken from the Double computation; the digit arithmetic below
        ' works on magnitudes only.
        ans = _Val(strX) + _Val(strY) * sgn
        If Double.IsNaN(ans) OrElse Math.Sign(ans) >= 0 Then
            sgnStr = ""
        Else
            sgnStr = "-"
        End If

        sXn = strX
        sYn = strY
        '符号を一旦外す
        If _Val(sXn) < 0 Then sXn = Mid(sXn, 2)
        If _Val(sYn) < 0 Then sYn = Mid(sYn, 2)

        ' When the effective signs differ, the magnitudes are subtracted. The larger one is moved
        ' into sXn (via Swap) so that the digit subtraction never ends negative.
        If Math.Sign(_Val(strX)) * Math.Sign(_Val(strY) * sgn) < 0 Then
            '異符号の場合
            sgn = -1
            '大小関係を整え
            If _Val(sXn) < _Val(sYn) Then
                Swap(sXn, sYn)
            End If
        Else
            '同符号では一定
            sgn = 1
        End If
        '有効数字の定義
        sXn = "0" & sXn
        sYn = "0" & sYn
        lenx = GetLengths(sXn, lenDisg)
        leny = GetLengths(sYn, lenDize)
        If lenDisg >= lenDize Then 'ゼロの補記
            sYn = StrDup(lenDisg - lenDize, "0") & sYn
            imax = lenDisg
        End If
        If lenDize > lenDisg Then
            sXn = StrDup(lenDize - lenDisg, "0") & sXn
            imax = lenDize
        End If

        lenDif = lenx - lenDisg - (leny - lenDize)
        If lenDif > 0 Then
            lenDec = lenx - lenDisg
            sYn = sYn & StrDup(lenDif, "0")
        ElseIf lenDif < 0 Then
            lenDec = leny - lenDize
            sXn = sXn & StrDup(-lenDif, "0")
        Else
            lenDec = lenx - lenDisg
        End If
        lenz = imax + lenDec

        ' Digits are stored least significant first, then combined and normalised in one carry or
        ' borrow pass. Example: "12.5" − "3.75" aligns as 01250 and 00375. The digits, low to
        ' high, become 5, 7, 8, 0, 0, which reads "008.75" and is cut to "{8.75}".
        ReDim a(lenz + 1), b(lenz + 1), c(lenz + 1)
        For i = 1 To lenz
            a(i) = Val(Mid(sXn, lenz - i + 1, 1))
            b(i) = Val(Mid(sYn, lenz - i + 1, 1))
        Next
        For i = 1 To lenz
            c(i) = a(i) + b(i) * sgn
        Next
        For i = 1 To lenz
            If c(i) < 0 Then
                c(i) += 10
                c(i + 1) -= 1
            ElseIf c(i) > 9 Then
                c(i) = c(i) - 10
                c(i + 1) += 1
            End If
        Next
        strZ = ""
        For i = 1 To lenz
            strZ = c(i) & strZ
        Next
        strZ = Left(strZ, imax) & "." & Right(strZ, lenDec)
        answer = "{" & sgnStr & CutZero(strZ) & "}"

        ' The returned Double comes from _Val rather than from the digit string; the exact digits
        ' are only in answer.
        LAddSub = _Val(strX) + _Val(strY) * oprd

    End Function
#End Region

#Region "アイテムの掛け算 LMul"
    Public Function LMul(ByVal strX As String, ByVal strY As String) As Double
        Dim i As Integer
        Dim j As Integer
        Dim lenx_pre As Integer
        Dim sXn As String
        Dim sYn As String
        Dim sgnx As Integer = 1
        Dim sgny As Integer = 1
        Dim sgnStr As String
        Dim strZ As String
        Dim lenx As Integer
        Dim leny As Integer
        Dim lenz As Integer
        Dim lenDisg As Integer
        Dim lenDize As Integer
        Dim a() As Integer
        Dim b() As Integer
        Dim c() As Integer
        Dim tmp As Double
        Const errMsg0 As String = " : LMul"

        If strX = "" Or strY = "" Then
            answer = ER
            errMsg += " 引数が不適 {} : LMul" & vbCrLf
            Exit Function
        End If
        sXn = strX
        sYn = strY

        ' A "-" anywhere marks the number as negative, and the first character is dropped as the
        ' sign.
        If InStr(sXn, "-") <> 0 Then
            sgnx = -1
            sXn = Mid(sXn, 2)
        Else
            sgnx = 1
        End If
        If InStr(sYn, "-") <> 0 Then
            sgny = -1
            sYn = Mid(sYn, 2)
        Else
            sgny = 1
        End If
        If sgnx * sgny < 0 Then
            sgnStr = "-"
        Else
            sgnStr = ""
        End If

        lenx = GetLengths(sXn, lenDisg)
        leny = GetLengths(sYn, lenDize)

        ' The integer digits of the product are at most the sum of both integer digit counts. The
        ' fractional digits are the sum of both fractional counts, so lenDize is reused to hold
        ' that total.
        lenx_pre = lenDisg + lenDize            '有効数字
        lenDize = lenx + leny - lenx_pre        '小数点以下の桁数
        lenz = lenx_pre + lenDize           '全体の長さ

        ReDim a(lenx), b(leny), c(lenz)     '配列の再宣言
        'あらかじめ０を詰め込み
        c(lenz) = 0
        For i = 1 To lenx
            a(i) = Val(Mid(sXn, lenx - i + 1, 1))
        Next
        For i = 1 To leny
            b(i) = Val(Mid(sYn, leny - i + 1, 1))
        Next
        ' Schoolbook multiplication: each digit product is added at position i + j − 1, and
        ' carries are pushed upward afterwards. Example: "1.5" × "2.5" gives column sums 25, 15, 2
        ' and 0. These normalise to 5, 7, 3, 0, which reads "03.75" and is cut to "3.75".
        For i = 1 To lenx
            For j = 1 To leny
                c(i + j - 1) += a(i) * b(j)
            Next
        Next
        For i = 1 To lenz
            If c(i) > 9 Then
                tmp = Int(c(i) / 10)
                c(i) = c(i) - tmp * 10
                c(i + 1) += tmp
            End If
        Next
        strZ = ""
        For i = 1 To lenz
            strZ = c(i) & strZ
        Next
        strZ = Left(strZ, lenx_pre) & "." & Right(strZ, lenDize)
        answer = "{" & sgnStr & CutZero(strZ) & "}"

        LMul = _Val(strX) * _Val(strY)

    End Function
#End Region

#Region "アイテムの割り算 LDiv"
    Public Function LDiv(ByVal order As Double, _
                         ByVal strX As String, ByVal strY As String) As Double

        Dim i As Integer
        Dim sXn As String = strX
        Dim sYn As String = strY
        Dim sgnx As Integer = 1
        Dim sgny As Integer = 1
        Dim sgnStr As String
        Dim imax As Integer
        Dim lenx As Integer
        Dim leny As Integer
        Dim lenDisg As Integer
        Dim lenDize As Integer
        Dim lenz As Integer
        Dim n As Integer
        Dim a() As Integer
        Dim b() As Integer
        Dim tmp As Double
        Dim strZ As String
        Const errMsg0 As String = " : LDiv"

        If strX = "" Or strY = "" Then
            errMsg += " 引数が不適 {} : LDiv" & vbCrLf
            answer = ER
            Exit Function
        End If

        If InStr(sXn, "-") <> 0 Then
            sgnx = -1
            sXn = Mid(sXn, 2)
        Else
            sgnx = 1
        End If

        If InStr(sYn, "-") <> 0 Then
            sgny = -1
            sYn = Mid(sYn, 2)
        Else
            sgny = 1
        End If
        If sgnx * sgny < 0 Then
            sgnStr = "-"
        Else
            sgnStr = ""
        End If

        ' order is the number of decimal places to produce, allowed from 0 to maxScale.
        If (order < 0) Or (maxScale < order) Then
            errMsg += " 小数点以下の桁数が不適です : LDiv" & vbCrLf
            answer = ER
            Exit Function
        End If

        lenx = GetLengths(sXn, lenDisg)
        leny = GetLengths(sYn, lenDize)

        ' The divisor is used with its point removed, which scales it up by 10 to the power of its
        ' fractional digit count. Adding that count to the dividend's integer digits puts the
        ' quotient's point back in place.
        imax = lenDisg + leny - lenDize
        lenz = CInt(order)
        n = imax + lenz

        Dim dob As Double
        ' The divisor is parsed from the digit string with its point already removed. Strings
        ' longer than 15 characters or a zero value are refused, keeping the divisor within
        ' Double's exact range.
        If Not Double.TryParse(sYn, dob) Then dob = 0
        If Len(sYn) > 15 Or dob = 0 Then
            errMsg += " 除数が不適です : LDiv" & vbCrLf
            answer = ER
            Exit Function
        End If

        ReDim a(n), b(n)

        ' Positions past the end of the dividend give Mid "" and Val 0, which supplies the
        ' trailing zeros needed for the extra decimal places.
        For i = 1 To n
            a(i) = Val(Mid(sXn, i, 1))
        Next

        tmp = 0.0#
        ' Long division, one digit at a time, by the Double divisor. Example: "7" / "0.5" with
        ' order 2 divides 7, 0, 0, 0 by 5. This gives "1400", read as "14.00" and cut to "14".
        For i = 1 To n
            tmp = tmp * 10 + a(i)
            b(i) = Int(tmp / dob)
            tmp = tmp - dob * b(i)
        Next

        strZ = ""
        For i = 1 To n
            strZ = strZ & b(i)
        Next

        strZ = Left(strZ, imax) & "." & Right(strZ, lenz)
        answer = "{" & sgnStr & CutZero(strZ) & "}"
        ' As in LAddSub and LMul, the Double result is computed separately from the digit string
        ' in answer.
        LDiv = _Val(strX) / Val(strY)

    End Function
#End Region

#Region "外積 Cross product"
    Private Function Cross(ByVal matX As String, ByVal matY As String) As Double
        Dim i As Integer
        Dim m As Integer
        Dim n As Integer
        Dim e() As Double
        Dim f() As Double
        Dim g() As Double
        Dim w As Double = 0.0#
        Dim ans As Double

        Const errMsg0 As String = " : Cross"

        ' Elements 1 to 3 are used, and both operands must have exactly three components.
        ReDim e(3), f(3), g(3)

        'e行列
        AnalSeq(matX)
        m = Val(seq(0))
        If Not (m = 3) Then
            answer = ER
            ans = 0.0#
            errMsg += " 成分数が不適です． : Cross1" & vbCrLf
            Exit Function
        Else
            For n = 1 To 3
                e(n) = Val(seq(n))
            Next
        End If

        'f行列
        AnalSeq(matY)
        m = Val(seq(0))
        If Not (m = 3) Then
            answer = ER
            ans = 0.0#
            errMsg += " 成分数が不適です． : Cross2" & vbCrLf
            Exit Function
        Else
            For n = 1 To 3
                f(n) = Val(seq(n))
            Next
        End If

        ' Cyclic indices give each component from the other two: n = 1 uses 2 and 3, n = 2 uses 3
        ' and 1, n = 3 uses 1 and 2. For (1,0,0) × (0,1,0) this gives (0,0,1). The squares are
        ' summed for the returned length.
        For n = 1 To 3
            i = n Mod 3 + 1
            m = (n + 1) Mod 3 + 1
            g(n) = e(i) * f(m) - f(i) * e(m)
            w = w + g(n) ^ 2
        Next

        answer = ""
        For n = 1 To 3
            answer = answer & " : " & g(n)
        Next
        ' Mid(…, 3) and LTrim drop the leading " : ", giving e.g. "{0 : 0 : 1}".
        answer = "{" & LTrim(Mid(answer, 3)) & "}"

        ans = Math.Sqrt(w)

        Return ans

    End Function

    Private Function Cross2(ByVal matX As String, ByVal matY As String) As Double
        Dim i As Integer
        Dim ans As Double
        Dim w As Double = 0.0#
        Dim a(3) As Double
        Dim e(3) As String

        Const errMsg0 As String = " : Cross"

        e(0) = ""
        e(1) = "1 0 0"
        e(2) = "0 1 0"
        e(3) = "0 0 1"

        ' StNum runs AnalSeq and resets answer; here it only checks that both operands have three
        ' components.
        If Not (StNum(matX) = 3) Or Not (StNum(matY) = 3) Then
            answer = ER
            ans = 0.0#
            errMsg += " 成分数が不適です． : Cross" & vbCrLf
            Exit Function
        Else
            ' Each row text is a unit-vector row followed by the two operand rows, a 3×3 layout
            ' whose LSolve result is taken as one component.
            matX = " : " & matX & " : " & matY
            For i = i To 3
                e(i) += matX
                a(i) = LSolve(e(i))
            Next
        End If

        answer = ""
        For i = 1 To 3
            answer = answer & " : " & a(i)
            w = w + a(i) ^ 2
        Next
        answer = "{" & LTrim(Mid(answer, 3)) & "}"
        ans = Math.Sqrt(w)

        Return ans

    End Function

#End Region

#Region "行列スカラー乗算 ScalarMult"
    Public Function ScalarMult(ByVal k As Double, ByVal mat As String) As Double
        Dim i As Integer
        Dim m As Integer
        Dim n As Integer
        Dim a() As Double
        Dim w As Double = 0.0#
        Const errMsg0 As String = " : ScalarMult"


        AnalSeq(mat)
        m = Val(seq(0))
        ' seqCol decides where " :" row separators go, as in MatAdd. With k = 2 and {1 2 : 3 4} on
        ' two columns, the text is "{2 4 : 6 8}".
        n = seqCol
        If m = 0 Then
            answer = ER
            ScalarMult = 0.0#
            errMsg += " 成分数が不適です． : ScalarMult" & vbCrLf
            Exit Function
        Else
            ReDim a(m)
            answer = ""
            For i = 1 To m
                a(i) = k * Val(seq(i))
                answer = answer & Space(1) & a(i)
                If Not i = m And i Mod n = 0 Then answer += " :"
            Next
        End If
        answer = "{" & LTrim(answer) & "}"

        ' The Double result carries no value: −1 after success and 0 after rejection. The scaled
        ' matrix is only in answer.
        ScalarMult = -1

    End Function

#End Region

End Class
