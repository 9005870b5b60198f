''' <summary>
''' Computes pi and square roots to a requested number of decimal digits, using fixed-point big
''' numbers held in arrays. For pi, numbers are Long arrays of 18-digit limbs with index 0 as the
''' integer part. CalcPi sets the fields L1 and L2, and L2 is the last limb every limb helper works
''' to. The fields sw1 and sw2 hold each term's first nonzero limb, so the helpers skip leading
''' zeros. The series is summed into At and formatted by PrintResult; StrSqr instead parses a string
''' with lfset into 7-digit Double limbs, takes the root with LSqrt and places the point itself.
''' </summary>
Public Class clsBigNum
    Dim L1 As Integer '求出计算结果的小数点后面有多少个18位数，在程序中起计算控制作用。
    Dim L2 As Integer '达到确保所求结果的小数的精度必须比小数点后所需的位数多计算1个18位数，所以L2=L1+1。

    Dim sw1, sw2 As Integer
    Dim i As Integer

    Const ML As Integer = 1000 '定义数组长度。
    ''' <summary>
    ''' CP is the limb base 10^18, matching CN digits per limb.
    ''' </summary>
    Const CP As Long = 1000000000000000000
    Const CN As Integer = 18
    ''' <summary>
    ''' X1 and Y1 are the quotient and remainder of CP by B1 (57121 × X1 + Y1 = CP), and X2 is CP /
    ''' B2 exactly, so a remainder carried into the next limb splits into a whole quotient part and
    ''' a leftover.
    ''' </summary>
    Const B1 As Long = 57121
    Const X1 As Long = 17506696311339
    Const Y1 As Long = 4981
    Const B2 As Long = 25
    Const X2 As Long = 40000000000000000
    ''' <summary>
    ''' EP = 10^7 is the limb base of the square-root code, and NP its digits per limb.
    ''' </summary>
    Const EP As Double = 10000000.0
    Const NP As Integer = 7

    Public Function CalcPi(ByVal n As Integer) As String
        Dim j As Integer
        Dim v As Long
        Dim e1(ML + 2) As Long
        Dim e2(ML + 2) As Long
        Dim e(ML + 2) As Long
        Dim At(ML + 2) As Long

        ' For n = 100: Int(100/18)+1 = 6; 100 Mod 10 = 0 keeps L1 at 6, so L2 = 7 limbs, or 126
        ' fraction digits, for 100 printed.
        L1 = CInt(Int(n / CN) + 1)
        If n Mod 10 <> 0 Then L1 = L1 + 1
        L2 = L1 + 1

        ' Clearing runs to L2+2, so n must keep L2+2 within ML+2.
        For j = 0 To L2 + 2
            e1(j) = 0
            e2(j) = 0
            e(j) = 0
            At(j) = 0
        Next
        ' 80 = 16×5 and 956 = 4×239; one division by 25 and by 57121 gives 16/5 and 4/239, the
        ' first terms of Machin's 16·atan(1/5) − 4·atan(1/239), and At starts as their difference.
        e1(0) = 80
        e2(0) = 956
        sw1 = ldiv25(0, e1)
        sw2 = ldiv57121(0, e2)
        lcpy(sw1, e1, At)
        lsub(sw1, At, e2)

        ' Each pass divides both powers once more, subtracts them and divides by the odd v (3, 5,
        ' 7, …), then adds or subtracts by j, which starts negative for the series' second term.
        v = 3
        j = -1
        Do
            System.Windows.Forms.Application.DoEvents()
            ' DoEvents lets the Windows Forms UI handle messages during long runs; e takes a copy
            ' so that e1 keeps the bare power for the next division.
            sw1 = ldiv25(sw1, e1) : lcpy(sw1, e1, e) : sw2 = ldiv57121(sw2, e2) : lsub(sw1, e, e2)
            ldivs(sw1, e, v) : If j = 1 Then ladd(sw1, At, e) Else lsub(sw1, At, e)
            j = -j
            v = v + 2
        Loop While sw2 < L2
        Do
            System.Windows.Forms.Application.DoEvents()
            sw1 = ldiv25(sw1, e1) : lcpy(sw1, e1, e) : ldivs(sw1, e, v) : If j = 1 Then ladd(sw1, At, e) Else lsub(sw1, At, e)
            j = -j
            v = v + 2
        Loop While sw1 < L2
        Return PrintResult(n, At)
    End Function
    ''' <summary>
    ''' Same sum as CalcPi in one loop; the 1/239 division is skipped once it has vanished.
    ''' </summary>
    Function CalcPi2(ByVal n As Integer) As String
        Dim j As Integer
        Dim v As Long
        Dim e1(ML + 2) As Long
        Dim e2(ML + 2) As Long
        Dim e(ML + 2) As Long
        Dim At(ML + 2) As Long

        L1 = CInt(Int(n / CN) + 1)
        If n Mod 10 <> 0 Then L1 = L1 + 1
        L2 = L1 + 1

        For j = 0 To L2 + 2
            e1(j) = 0
            e2(j) = 0
            e(j) = 0
            At(j) = 0
        Next
        e1(0) = 80
        e2(0) = 956
        sw1 = ldiv25(0, e1)
        sw2 = ldiv57121(0, e2)
        lcpy(sw1, e1, At)
        lsub(sw1, At, e2)

        v = 3
        j = -1
        Do
            System.Windows.Forms.Application.DoEvents()
            sw1 = ldiv25(sw1, e1) : lcpy(sw1, e1, e)
            If sw2 < L2 Then sw2 = ldiv57121(sw2, e2) : lsub(sw1, e, e2) '終了判定
            ldivs(sw1, e, v) : If j = 1 Then ladd(sw1, At, e) Else lsub(sw1, At, e)
            j = -j
            v = v + 2
        Loop While sw1 < L2
        Return PrintResult(n, At)
    End Function


    '・長整数の加算
    Sub ladd(ByVal sw As Integer, ByVal a() As Long, ByVal b() As Long)

        ' Carry runs from limb L2 up to sw; limbs before sw are untouched and a carry out of limb
        ' sw is dropped.
        Dim d As Integer : Dim j As Integer : Dim k As Long : d = 0
        For j = L2 To sw Step -1
            k = a(j) + b(j) + d
            If k >= CP Then
                k = k - CP : d = 1
            Else
                d = 0
            End If
            a(j) = k
        Next
    End Sub

    '・長整数のコピー
    Sub lcpy(ByVal sw As Integer, ByVal a() As Long, ByVal b() As Long)
        Dim k As Integer
        For k = sw To L2
            b(k) = a(k)
        Next
    End Sub

    '・長整数を整数で割る
    Sub ldivs(ByVal sw As Integer, ByVal a() As Long, ByVal b As Long)
        Dim j As Integer : Dim k As Long : Dim a1 As Long : Dim a2 As Long : Dim c As Long : a1 = 0
        ' With a1 the running remainder, (a1·CP + a(j)) \ b = a1·a2 + (a1·c + a(j)) \ b, where a2
        ' and c are CP's quotient and remainder by b.
        a2 = CP \ b : c = CP Mod b
        For j = sw To L2
            k = c * a1 + a(j)
            a(j) = a2 * a1 + (k \ b)
            a1 = k Mod b
        Next
    End Sub


    '・長整数の25でわる
    Function ldiv25(ByVal sw As Integer, ByVal a() As Long) As Integer
        Dim j As Integer : Dim k As Long : Dim c As Long : c = 0
        For j = sw To L2
            k = a(j)
            ' k = -c holds only when the limb and the carry are both zero.
            If k = -c Then
                Exit For
            End If

            a(j) = X2 * c + (k \ B2)
            c = k Mod B2
        Next
        ' Returns sw while the leading limb stays nonzero, else sw+1, so the start index moves at
        ' most one limb per call.
        If a(sw) <> 0 Then
            ldiv25 = sw
        Else
            ldiv25 = sw + 1
        End If
    End Function

    '・長整数を57121で割る
    Function ldiv57121(ByVal sw As Integer, ByVal a() As Long) As Integer
        Dim j As Integer : Dim k As Decimal : Dim c As Decimal : c = 0
        For j = sw To L2
            k = Y1 * c + a(j)
            a(j) = X1 * c + (k \ B1)
            c = k Mod B1
        Next
        If a(sw) <> 0 Then
            ldiv57121 = sw
        Else
            ldiv57121 = sw + 1
        End If
    End Function

    '・長整数の減算
    Sub lsub(ByVal sw As Integer, ByVal a() As Long, ByVal b() As Long)
        Dim d As Integer
        Dim e As Long
        Dim j As Integer
        d = 0
        ' Borrow runs from limb L2 up to sw, adding CP to a negative limb.
        For j = L2 To sw Step -1
            e = a(j) - b(j) - d
            If e < 0 Then
                e = e + CP
                d = 1
            Else
                d = 0
            End If
            a(j) = e
        Next
    End Sub

    Function PrintResult(ByVal n As Integer, ByVal c() As Long) As String
        Dim prec As Integer '計算の精度
        Dim j As Integer
        Dim a As String, m As Long
        Dim front, back As String
        ' prec rounds n up to a multiple of 10: n = 25 prints 30 digits as three groups.
        prec = ((n + 9) \ 10) * 10 '計算の精度
        back = LTrim(Str(c(0))) & "." & vbCrLf & vbCrLf
        j = 1 : m = 1 : a = ""
        ' A limb is read only when ten digits or fewer queue in a; one group of ten is taken
        ' per pass, and only the first prec digits print.
        Do While prec >= (m * 10)
            If Len(a) <= 10 Then
                front = LTrim(Str(c(j)))
                ' Limbs are left-padded to 18 digits so inner zeros survive.
                Do While Len(front) < CN : front = "0" & front : Loop
                a = a & front
                j = j + 1
            End If
            If Len(a) > 10 Then
                Dim now As String
                now = Left(a, 10)
                a = Mid(a, 11)
                back = back & now
                ' A line ends after every 5 groups (50 digits) and after the last; every 100
                ' groups a blank line follows unless output ends there.
                If (m Mod 5 = 0) Or prec = (m * 10) Then
                    back = back & vbCrLf
                Else
                    back = back & " "
                End If
                If (m Mod 100 = 0) And prec <> (m * 10) Then back = back & vbCrLf
                m = m + 1
            End If
        Loop
        PrintResult = back
    End Function

    ''' <summary>
    ''' Splits a decimal string into a(1), a two-digit group aligned so the point falls on an even
    ''' boundary, then zero-padded 7-digit limbs from a(2). Example "12345.6" becomes "0123456", so
    ''' a(1) = 1 and a(2) = 2345600.
    ''' </summary>
    Sub lfset(ByRef a() As Double, ByVal sb As String)
        Dim LP As Integer
        Dim IP As Integer
        Dim i1 As Integer
        Dim sx As String

        sx = Trim(sb)
        i1 = InStr(sx, ".")
        If i1 = 0 Then
            If Len(sx) Mod 2 = 1 Then sx = "0" & sx
        ElseIf i1 = 1 Then
            sx = Mid(sx, 2)
            For LP = 1 To Len(sx)
                If Mid(sx, LP, 1) <> "0" Then Exit For
            Next
            sx = Mid(sx, LP)
            ' Example ".01": one zero is dropped, an odd count, so "0" is restored and a(1) = 1.
            If (LP - 1) Mod 2 = 1 Then sx = "0" & sx
            If Len(sx) < 2 Then sx = sx & "0"
        Else
            sx = Left(sx, i1 - 1) & Mid(sx, i1 + 1)
            If (i1 - 1) Mod 2 = 1 Then sx = "0" & sx
        End If

        a(1) = Val(Left(sx, 2))
        sx = Mid(sx, 3)
        i1 = Len(sx) Mod NP
        If i1 <> 0 Then sx = sx + StrDup(NP - i1, "0")

        IP = Int(Len(sx) / NP) + 1
        For LP = 2 To IP
            a(LP) = Val(Left(sx, NP))
            sx = Mid(sx, NP + 1)
        Next
    End Sub
    ''' <summary>
    ''' Digit-by-digit root in base EP; c is a working copy because StrSqr passes one array as both
    ''' a and b.
    ''' </summary>
    Sub LSqrt(ByVal n As Integer, ByVal a() As Double, ByVal b() As Double)
        Dim d, fp, np1 As Double
        Dim LP, PP, i, j, k As Integer

        Dim c() As Double
        ReDim c(n + 1)


        For LP = 1 To n
            c(LP) = a(LP)
        Next

        ' An estimate from the first three limbs gives b(1) and b(2), and its double fp is the
        ' divisor for estimating each later limb from the remainder's leading limbs.
        fp = Math.Sqrt(c(1) + (c(2) + c(3) / EP) / EP)
        b(1) = Int(fp) : b(2) = Int((fp - b(1)) * EP)
        fp = fp + fp
        PP = n / 2

        For LP = 1 To n - 1
            i = 1 : d = 0.0#
            If LP > 2 Then b(LP) = Int((c(LP - 1) * EP + c(LP) + c(LP + 1) / EP) / fp)
            np1 = b(LP)
            If LP <= PP Then
                ' Adding np1² and then subtracting 2·b(i)·b(LP) at position LP+i−1 for i = 1..LP
                ' nets −b(LP)² at 2LP−1, the square's expansion; beyond PP updates stop at limb n.
                k = LP + LP - 1 : c(k) = c(k) + np1 * np1
            Else
                k = n
            End If
            np1 = np1 + np1

            For j = LP To k
                c(j) = c(j) - b(i) * np1
                i = i + 1
            Next

            ' Carries normally settle only limbs LP..LP+3, fully every 100 limbs or near the end;
            ' Int floors, so a negative limb borrows from its left neighbour.
            If (LP Mod 100 = 0) Or (k < LP + 3) Then
                i = k
            Else
                i = LP + 3
            End If
            For j = i To LP Step -1
                np1 = c(j) + d
                d = Int(np1 / EP)
                c(j) = np1 - d * EP
            Next
        Next
    End Sub
    Function StrSqr(ByVal n As Integer, ByVal strExp As String) As String
        Dim i As Integer
        Dim aryData() As Double
        Dim strResult As String
        Dim DataTop As Integer
        Dim exponent As Integer
        Dim this_digit As String

        For i = 1 To Len(strExp)
            If Mid(strExp, i, 1) <> "0" Then Exit For
        Next
        strExp = Mid(strExp, i)
        ' A string of zeros, or an empty one, returns "0".
        If strExp = "" Then
            StrSqr = "0"
            Exit Function
        End If

        ' n is clamped to 1..20000; for n = 100, DataTop goes 100 → 107 → Int(107/7)+3 = 18, and
        ' input "2" then adds 0+1 for 19 limbs.
        DataTop = n
        If n < 1 Then n = 1
        If n < 50 Then DataTop = 50
        If n > 20000 Then DataTop = 20000 : n = DataTop
        If DataTop Mod 10 <> 0 Then DataTop = DataTop + 10
        DataTop = Int(DataTop / 10) * 10
        If DataTop Mod NP <> 0 Then DataTop = DataTop + NP
        DataTop = Int(DataTop / NP) + 1 + 2
        ' The input's own limbs come on top, so the whole input and the root's integer digits fit.
        DataTop = DataTop + Len(strExp) \ NP + 1
        ReDim aryData(DataTop)
        lfset(aryData, strExp)
        LSqrt(DataTop, aryData, aryData)

        '指数を求める
        exponent = CInt(Int(Math.Log10(Math.Sqrt(Val(strExp & "#"))) + 0.0000000000000001))

        strResult = CStr(aryData(1))
        ' Limbs after the first are padded to 7 digits; the last two are left out.
        For i = 2 To DataTop - 2
            this_digit = StrDup(15, "0") + CStr(aryData(i))
            this_digit = Right(this_digit, NP)
            strResult = strResult + this_digit
        Next

        '小数点を付ける
        If exponent < 0 Then
            strResult = "." & Left(StrDup(-exponent - 1, "0") & strResult, n)
        Else
            strResult = Left(strResult, exponent + 1) + "." + Left(Mid(strResult, exponent + 2), n)
        End If

        StrSqr = strResult
    End Function

End Class
