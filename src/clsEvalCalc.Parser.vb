Imports System.Reflection

Partial Public Class clsEvalCalc

    Public AngleMode As Integer     '度=0, ラジアン=1 (標準値), グラード=2
    Public ansMode As Integer       '桁区切り 0=なし, 3, 4
    Public divScale As Integer      '小数点以下の桁数
    Public tax As Double            'TAX(x) の倍率
    Public alignR As Integer        '右寄せの幅 0=なし

    Private src As String           '解析中の式
    Private pos As Integer          '解析位置 (1から)
    Private maxDepth As Integer = 1 'EVAL の入れ子の上限
    Private curDepth As Integer
    Private ansValue As Double      'ANS

    '名前で呼べる計算メンバー
    Private Const FUNCS As String = " PRM PRMS MAXS MINS STSGMX STAVR STNUM STSG STSGMSQUX STSGMXY CORRELATION" & _
        " MATADD MATMULT CROSS CROSS2 SCALARMULT LSOLVE ATOZ STRATOZ LADDSUB LMUL LDIV CUTZERO "

    ''' <summary>
    ''' var and varStr get 27 slots, with index 0 unused and 1 to 26 for A to Z; they are allocated
    ''' only while still Nothing, so values already held are not cleared.
    ''' </summary>
    Public Sub New()
        AngleMode = 1
        ansMode = 0
        divScale = 10
        maxScale = 100
        tax = 1.1
        alignR = 0
        seq = New List(Of String)
        If var Is Nothing Then
            ReDim var(26)
            ReDim varStr(26)
        End If
    End Sub

    ''' <summary>
    ''' Same defaults, then AngleMode from n, e.g. New clsEvalCalc(0) evaluates trigonometry in
    ''' degrees.
    ''' </summary>
    Public Sub New(ByVal n As Integer)
        Me.New()
        AngleMode = n
    End Sub

#Region "一行の計算 EvalStr"
    ''' <summary>
    ''' Returns the display text of one line: ER plus the message lines, a braced string result held
    ''' in answer, or the rounded number with optional grouping and padding. answer, errMsg and
    ''' curDepth are reset first because the parser reports through them.
    ''' </summary>
    Public Function EvalStr(ByVal s As String) As String
        Dim x As Double
        Dim rs As String

        answer = ""
        errMsg = ""
        curDepth = 0
        s = Trim(s)
        If s = "" Then Return ""

        ' DEPTH_n sets the EVAL nesting limit for this and later lines: "depth_3" passes the
        ' pattern, Mid from 7 gives "3", so maxDepth becomes 3; DEPTH_0 is rejected.
        If UCase(s) Like "DEPTH_#*" Then
            x = Val(Mid(s, 7))
            If x < 1 Then Return ER & vbCrLf & " 引数が不適 : DEPTH"
            maxDepth = x
            Return ""
        End If

        x = EvalLine(s)

        ' An error flagged by SetErr or a message added straight to errMsg ends here; the trailing
        ' CRLF of the last message is cut so the text doesn't end in a blank line.
        If answer = ER Or errMsg <> "" Then
            answer = ER
            If errMsg.EndsWith(vbCrLf) Then errMsg = Left(errMsg, Len(errMsg) - 2)
            Return ER & vbCrLf & errMsg
        End If
        ' A braced string result wins over the numeric value, which is then ignored.
        If answer <> "" Then Return answer

        ' Math.Round accepts at most 15 digits, so larger divScale values are capped; the rounded
        ' value becomes ANS for later lines.
        x = Math.Round(x, Math.Min(divScale, 15))
        If x = 0 Then x = 0 ' -0 を 0 に
        ansValue = x
        rs = CStr(x)

        '桁区切り
        If ansMode > 0 And InStr(rs, "E") = 0 Then
            Dim sg As String = ""
            Dim fp As String = ""
            Dim k As Integer
            ' Sign and fraction are split off so only integer digits are grouped; results in
            ' exponent form skip grouping through the test above.
            If Left(rs, 1) = "-" Then sg = "-" : rs = Mid(rs, 2)
            k = InStr(rs, ".")
            If k > 0 Then fp = Mid(rs, k) : rs = Left(rs, k - 1)
            ' Commas go in from the right every ansMode digits: "1234567" with ansMode 3 gets one
            ' at 4 ("1234,567"), then at 1 ("1,234,567"); with 4 it becomes "123,4567".
            k = Len(rs) - ansMode
            Do While k > 0
                rs = rs.Insert(k, ",")
                k -= ansMode
            Loop
            rs = sg & rs & fp
        End If

        ' PadLeft only adds spaces, so text longer than alignR stays as it is.
        If alignR > 0 Then rs = rs.PadLeft(alignR)
        Return rs
    End Function

    '代入または式を一行計算する
    Private Function EvalLine(ByVal s As String) As Double
        ' src and pos are saved and restored so an EVAL call inside an expression can reuse the
        ' parser and the outer parse resumes where it stopped.
        Dim svSrc As String = src
        Dim svPos As Integer = pos
        Dim x As Double
        Dim k As Integer
        Dim lhs As String

        src = s
        pos = 1
        ' Only the first = counts: a single letter before it assigns a numeric variable, $ plus a
        ' letter a string variable, and anything else makes the whole line an expression, so "1=2"
        ' fails at "=2".
        k = InStr(src, "=")
        lhs = ""
        If k > 0 Then lhs = Trim(Left(src, k - 1))

        If lhs Like "[A-Za-z]" Then
            pos = k + 1
            x = ParseExpr()
            ' Letters map by character code: "b" becomes "B", and 66 - 64 = 2.
            var(Asc(UCase(lhs)) - 64) = x
        ElseIf lhs Like "$[A-Za-z]" Then
            pos = k + 1
            Dim t As String = ArgStr(ParseArg())
            varStr(Asc(UCase(Mid(lhs, 2))) - 64) = t
            ' A string assignment also shows its value, e.g. "$a={xy}" stores xy and yields {xy}.
            answer = "{" & t & "}"
        Else
            x = ParseExpr()
        End If

        ' Anything left after the parsed part, such as the stray ) in "2)", is reported as an
        ' error.
        SkipSp()
        If pos <= Len(src) Then SetErr(" 式が不適 : " & Mid(src, pos))

        src = svSrc
        pos = svPos
        Return x
    End Function

    Private Function Ch() As String
        ' Gives "" past the end of src, which stops every scanning loop and falls to Case Else in
        ' each Select below.
        Return Mid(src, pos, 1)
    End Function

    Private Sub SkipSp()
        Do While Ch() = " " Or Ch() = vbTab
            pos += 1
        Loop
    End Sub

    Private Sub SetErr(ByVal msg As String)
        ' 最初の誤りだけを記録する
        If answer <> ER Then errMsg += msg & vbCrLf
        answer = ER
    End Sub

    Private Function ParseExpr() As Double
        ' Lowest precedence: + and - apply left to right, so 8-3-2 gives 3.
        Dim x As Double = ParseTerm()
        Do
            SkipSp()
            Select Case Ch()
                Case "+"
                    pos += 1
                    x += ParseTerm()
                Case "-"
                    pos += 1
                    x -= ParseTerm()
                Case Else
                    Return x
            End Select
        Loop
    End Function

    Private Function ParseTerm() As Double
        ' * and / bind tighter than + and -; a zero divisor records an error and leaves x
        ' unchanged so parsing can continue.
        Dim x As Double = ParseUnary()
        Dim y As Double
        Do
            SkipSp()
            Select Case Ch()
                Case "*"
                    pos += 1
                    x *= ParseUnary()
                Case "/"
                    pos += 1
                    y = ParseUnary()
                    If y = 0 Then
                        SetErr(" 0 で割ることはできません : /")
                    Else
                        x /= y
                    End If
                Case Else
                    Return x
            End Select
        Loop
    End Function

    ' ^ は単項の - より強い (-2^2 = -4)
    Private Function ParseUnary() As Double
        Dim x As Double
        SkipSp()
        ' Signs recurse, so "--3" gives 3 and the minus covers the power that follows.
        If Ch() = "-" Then
            pos += 1
            Return -ParseUnary()
        ElseIf Ch() = "+" Then
            pos += 1
            Return ParseUnary()
        End If
        x = ParsePrimary()
        ' Powers apply left to right on primaries, so 2^3^2 gives (2^3)^2 = 64; after ^ only one
        ' minus is accepted, so 2^-3 gives 0.125.
        Do
            SkipSp()
            If Ch() <> "^" Then Return x
            pos += 1
            SkipSp()
            If Ch() = "-" Then
                pos += 1
                x = x ^ -ParsePrimary()
            Else
                x = x ^ ParsePrimary()
            End If
        Loop
    End Function

    ''' <summary>
    ''' Reads one operand: a parenthesised expression, a string, π, a √ root, a number, a function
    ''' call, PI, ANS or a variable A to Z; anything else records an error and gives 0.
    ''' </summary>
    Private Function ParsePrimary() As Double
        Dim c As String
        Dim st As Integer
        Dim name As String
        Dim x As Double

        SkipSp()
        c = Ch()
        st = pos
        If c = "(" Then
            pos += 1
            x = ParseExpr()
            SkipSp()
            If Ch() = ")" Then
                pos += 1
            Else
                SetErr(" 括弧が不適 : )")
            End If
            Return x
        ElseIf c = "{" Or c = "$" Then
            answer = "{" & ArgStr(ParseArg()) & "}"
            Return 0
        ElseIf c = "π" Then
            pos += 1
            Return Math.PI
        ElseIf c = "√" Then
            pos += 1
            Return CallFunc("SQRT", New List(Of Object) From {ParsePrimary()})
        ElseIf (c >= "0" And c <= "9") Or c = "." Then
            Do While (Ch() >= "0" And Ch() <= "9") Or Ch() = "."
                pos += 1
            Loop
            If UCase(Ch()) = "E" And (Mid(src, pos + 1, 1) Like "#" Or Mid(src, pos + 1, 2) Like "[+-]#") Then
                ' Skips E and the sign or first exponent digit before the loop reads the rest.
                pos += 2
                Do While Ch() Like "#"
                    pos += 1
                Loop
            End If
            Return Val(Mid(src, st, pos - st))
        ElseIf c <> "" AndAlso IsAlNum2(c) Then
            Do While Ch() <> "" AndAlso IsAlNum2(Ch())
                pos += 1
            Loop
            ' Names are case-insensitive, and a ( after optional spaces makes a call, so "sin (0)"
            ' works.
            name = UCase(Mid(src, st, pos - st))
            SkipSp()
            If Ch() = "(" Then Return CallFunc(name, ParseArgs())
            If name = "PI" Then Return Math.PI
            If name = "ANS" Then Return ansValue
            ' Single letters read var by code: A is slot 1, Z slot 26.
            If name Like "[A-Z]" Then Return var(Asc(name) - 64)
            SetErr(" 名前が不適 : " & name)
            Return 0
        End If
        SetErr(" 式が不適 : " & Mid(src, pos))
        Return 0
    End Function

    Private Function ParseArgs() As List(Of Object)
        Dim args As New List(Of Object)
        ' Entered with pos on "(": "()" gives an empty list, arguments are read up to ")", and a
        ' missing ) records an error and returns what was read.
        pos += 1
        SkipSp()
        If Ch() = ")" Then
            pos += 1
            Return args
        End If
        Do
            args.Add(ParseArg())
            SkipSp()
            If Ch() = "," Then
                pos += 1
            ElseIf Ch() = ")" Then
                pos += 1
                Return args
            Else
                SetErr(" 括弧が不適 : )")
                Return args
            End If
        Loop
    End Function

    '引数は {…} の文字列, $a〜$z の文字列変数, または式
    Private Function ParseArg() As Object
        Dim st As Integer
        Dim n As Integer = 0
        SkipSp()
        ' $ plus a letter returns that string variable; appending "" turns a never assigned
        ' Nothing into "".
        If Ch() = "$" And Mid(src, pos + 1, 1) Like "[A-Za-z]" Then
            pos += 2
            Return varStr(Asc(UCase(Mid(src, pos - 1, 1))) - 64) & ""
        ElseIf Ch() = "{" Then
            st = pos
            ' Braces are counted so nested pairs stay inside: "{a{b}c}" yields a{b}c. For "{ab}"
            ' at position 1 the loop ends with pos 5, giving Mid(src, 2, 2) = "ab".
            Do While pos <= Len(src)
                If Ch() = "{" Then n += 1
                If Ch() = "}" Then n -= 1
                pos += 1
                If n = 0 Then Return Mid(src, st + 1, pos - st - 2)
            Loop
            ' An unclosed { records an error and takes the rest of the line as the string.
            SetErr(" 括弧が不適 : }")
            Return Mid(src, st + 1)
        End If
        Return ParseExpr()
    End Function

    Private Function ArgStr(ByVal a As Object) As String
        If TypeOf a Is String Then Return a
        Return CStr(a)
    End Function

    Private Function ArgNum(ByVal a As Object) As Double
        ' Strings become numbers after braces, commas and spaces are removed, so "{1,234}" gives
        ' 1234.
        If TypeOf a Is String Then Return _Val(a)
        Return a
    End Function

    Private Function ToRad(ByVal x As Double) As Double
        ' AngleMode 0 reads x as degrees and 2 as grads; SIN(90) in mode 0 gives Sin(π/2) = 1, and
        ' other modes pass radians through.
        If AngleMode = 0 Then Return x * Math.PI / 180
        If AngleMode = 2 Then Return x * Math.PI / 200
        Return x
    End Function

    Private Function FromRad(ByVal x As Double) As Double
        ' Applied to inverse trigonometric results: ATAN(1) gives 45 in mode 0 and 50 in mode 2.
        If AngleMode = 0 Then Return x * 180 / Math.PI
        If AngleMode = 2 Then Return x * 200 / Math.PI
        Return x
    End Function

    Private Function CallFunc(ByVal name As String, ByVal args As List(Of Object)) As Double
        ' A known name with the wrong argument count drops out of the Select to the count error;
        ' any exception in a call, including a failed member lookup, is reported as an argument
        ' error. String results go to answer in braces and the return is 0.
        Dim n As Integer = args.Count
        Dim x As Double
        Dim s As String
        Try
            Select Case name
                Case "SIN", "COS", "TAN", "ASIN", "ACOS", "ATAN", "SQRT", "EXP", "LOG", "LOG10", "ABS", "INT", "TAX"
                    If n = 1 Then
                        x = ArgNum(args(0))
                        Select Case name
                            Case "SIN" : Return Math.Sin(ToRad(x))
                            Case "COS" : Return Math.Cos(ToRad(x))
                            Case "TAN" : Return Math.Tan(ToRad(x))
                            Case "ASIN" : Return FromRad(Math.Asin(x))
                            Case "ACOS" : Return FromRad(Math.Acos(x))
                            Case "ATAN" : Return FromRad(Math.Atan(x))
                            Case "SQRT" : Return Math.Sqrt(x)
                            Case "EXP" : Return Math.Exp(x)
                            Case "LOG" : Return Math.Log(x)
                            Case "LOG10" : Return Math.Log10(x)
                            Case "ABS" : Return Math.Abs(x)
                            Case "INT" : Return Int(x)
                            ' TAX(100) with tax 1.1 gives 110.00000000000001 before EvalStr rounds
                            ' it to 110.
                            Case Else : Return x * tax
                        End Select
                    End If
                Case "EVAL"
                    If n = 1 Then
                        ' EvalStr resets curDepth; with the default maxDepth 1, EVAL({EVAL({1})})
                        ' fails at the inner call.
                        If curDepth >= maxDepth Then
                            SetErr(" 入れ子が深すぎます : EVAL")
                            Return 0
                        End If
                        curDepth += 1
                        ' The argument text may itself assign, e.g. EVAL({a=2}) sets A and returns
                        ' 2.
                        x = EvalLine(ArgStr(args(0)))
                        curDepth -= 1
                        Return x
                    End If
                Case "REPLACE"
                    If n = 2 Or n = 3 Then
                        s = ArgStr(args(0))
                        ' String.Replace throws on an empty search string, so an empty second
                        ' argument leaves s unchanged; without a third argument matches are
                        ' deleted.
                        If ArgStr(args(1)) <> "" Then s = s.Replace(ArgStr(args(1)), If(n = 3, ArgStr(args(2)), ""))
                        answer = "{" & s & "}"
                        Return 0
                    End If
                Case "STRCONV"
                    If n = 2 Then
                        ' The second argument is a numeric VbStrConv value, the same kind
                        ' StrConvDialog returns in intN.
                        answer = "{" & StrConv(ArgStr(args(0)), CInt(ArgNum(args(1)))) & "}"
                        Return 0
                    End If
                Case Else
                    ' Names need a space on both sides in FUNCS, so a partial name such as "PR"
                    ' doesn't match inside "PRM".
                    If InStr(FUNCS, " " & name & " ") = 0 Then
                        SetErr(" 関数名が不適 : " & name)
                        Return 0
                    End If
                    ' The lookup ignores case, so "LSOLVE" reaches LSolve.
                    Dim m As MethodInfo = Me.GetType().GetMethod(name, BindingFlags.IgnoreCase Or BindingFlags.Instance Or _
                                                                   BindingFlags.Public Or BindingFlags.NonPublic)
                    Dim ps As ParameterInfo() = m.GetParameters()
                    ' Each argument is converted to its declared parameter type: String parameters
                    ' get the text, the rest a Double.
                    If ps.Length = n Then
                        Dim a(n - 1) As Object
                        For i As Integer = 0 To n - 1
                            If ps(i).ParameterType Is GetType(String) Then
                                a(i) = ArgStr(args(i))
                            Else
                                a(i) = ArgNum(args(i))
                            End If
                        Next
                        Dim r As Object = m.Invoke(Me, a)
                        ' A String result is shown in braces; others return as numbers, e.g. the
                        ' determinant from LSolve.
                        If TypeOf r Is String Then
                            answer = "{" & r & "}"
                            Return 0
                        End If
                        Return r
                    End If
            End Select
            SetErr(" 引数の数が不適 : " & name)
        Catch ex As Exception
            SetErr(" 引数が不適 : " & name)
        End Try
        Return 0
    End Function
#End Region

#Region "補助"
    '外側の {…} の中身
    Public Function _GetStr(ByVal s As String) As String
        ' Uses the first { and the last }, so "{a}{b}" gives "a}{b"; without such a pair the text
        ' comes back unchanged.
        Dim i As Integer = InStr(s, "{")
        Dim j As Integer = InStrRev(s, "}")
        If i > 0 And j > i Then Return Mid(s, i + 1, j - i - 1)
        Return s
    End Function

    Public Function IsAlNum2(ByVal c As String) As Boolean
        Return c Like "[A-Za-z0-9_]"
    End Function

    Public Sub Swap(ByRef a As String, ByRef b As String)
        Dim t As String = a
        a = b
        b = t
    End Sub

    Public Function StrDup2(ByVal s As String, ByVal n As Integer) As String
        ' n of zero or less gives an empty string.
        Dim rs As String = ""
        For i As Integer = 1 To n
            rs &= s
        Next
        Return rs
    End Function

    Public Function MODL(ByVal x As Double, ByVal y As Double) As Double
        ' Floored remainder taking the sign of y: MODL(-7, 3) = -7 - 3 * Int(-2.33) = -7 + 9 = 2,
        ' where Mod gives -1.
        Return x - y * Int(x / y)
    End Function

    Public Function _Val(ByVal s As String) As Double
        Return Val(s.Replace("{", "").Replace("}", "").Replace(",", "").Replace(" ", ""))
    End Function

    Public Function ABS(ByVal x As Double) As Double
        Return Math.Abs(x)
    End Function

    '数列の解析 : 外側の {} を除き, ":" で行, 空白と "," で項目に分ける
    Public Sub AnalSeq(ByVal s As String)
        Dim items() As String
        ' seq(0) ends up holding the item count; empty rows are skipped and seqCol takes only the
        ' first row's length, so ragged input shows as a count other than rows × columns. "{1 2 :
        ' 3 4}" gives seq 4, 1, 2, 3, 4 with 2 rows and 2 columns.
        seq = New List(Of String) From {"0"}
        seqRow = 0
        seqCol = 0
        For Each r As String In Split(_GetStr(s), ":")
            items = r.Split(New Char() {" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If items.Length > 0 Then
                seqRow += 1
                If seqRow = 1 Then seqCol = items.Length
                seq.AddRange(items)
            End If
        Next
        seq(0) = CStr(seq.Count - 1)
    End Sub
#End Region

#Region "連立一次方程式 LSolve"
    '正方行列なら行列式, n行 n+1列なら解 {x1 x2 …} と係数の行列式
    Public Function LSolve(ByVal m As String) As Double
        ' Arrays are 1-based with index 0 unused; det starts at 1 and collects the pivots,
        ' changing sign at each row swap.
        Dim n, c, i, j, k, p As Integer
        Dim a(,) As Double
        Dim t As Double
        Dim det As Double = 1.0#

        AnalSeq(m)
        n = seqRow
        c = seqCol
        ' Rejects empty input, widths other than n or n+1 and ragged rows, e.g. "{1 2 : 3}" has 3
        ' items where 4 are needed.
        If n = 0 Or Not (c = n Or c = n + 1) Or Val(seq(0)) <> n * c Then
            answer = ER
            errMsg += " 成分数が不適です． : LSolve" & vbCrLf
            Return 0.0#
        End If

        ReDim a(n, c)
        k = 1
        For i = 1 To n
            For j = 1 To c
                a(i, j) = Val(seq(k))
                k += 1
            Next
        Next

        '前進消去 (部分ピボット)
        For k = 1 To n
            ' Takes the row with the largest magnitude in column k from row k down; a zero there
            ' means a singular matrix, so det becomes 0 and elimination stops.
            p = k
            For i = k + 1 To n
                If Math.Abs(a(i, k)) > Math.Abs(a(p, k)) Then p = i
            Next
            If a(p, k) = 0 Then
                det = 0.0#
                Exit For
            End If
            If p <> k Then
                For j = 1 To c
                    t = a(k, j) : a(k, j) = a(p, j) : a(p, j) = t
                Next
                det = -det
            End If
            det *= a(k, k)
            ' Elimination runs through column c, so the right-hand side follows the rows. For {1 2
            ' : 3 4}: rows swap (det -1), pivot 3 (det -3), row 2 becomes 0, 2/3, giving det -2.
            For i = k + 1 To n
                t = a(i, k) / a(k, k)
                For j = k To c
                    a(i, j) -= t * a(k, j)
                Next
            Next
        Next

        ' With a right-hand column a singular matrix is an error; otherwise back substitution
        ' fills x from the last row up.
        If c = n + 1 Then
            If det = 0 Then
                answer = ER
                errMsg += " 解が定まりません． : LSolve" & vbCrLf
                Return 0.0#
            End If
            '後退代入
            Dim x(n) As Double
            For i = n To 1 Step -1
                t = a(i, c)
                For j = i + 1 To n
                    t -= a(i, j) * x(j)
                Next
                x(i) = t / a(i, i)
            Next
            ' Solutions are rounded like EvalStr results and put in braces, so EvalStr shows them
            ' instead of det: "{2 0 4 : 0 1 3}" gives {2 3} with det 2.
            answer = ""
            For i = 1 To n
                answer = answer & Space(1) & Math.Round(x(i), Math.Min(divScale, 15))
            Next
            answer = "{" & LTrim(answer) & "}"
        End If

        Return det
    End Function
#End Region

#Region "VB の実行 vbExec"
    'src を VBCodeProvider でメモリ上にコンパイルし Sub Main を実行する
    Public Sub vbExec(ByVal src As String, ByVal args As String)
        ' The parameter src hides the parser field of the same name here.
        Dim prm As New System.CodeDom.Compiler.CompilerParameters
        Dim msg As String = ""
        ' The assembly stays in memory, and the source can use types from the four listed
        ' assemblies; compile errors are gathered into one message and nothing runs.
        prm.GenerateInMemory = True
        prm.ReferencedAssemblies.AddRange(New String() {"System.dll", "Microsoft.VisualBasic.dll", _
                                                        "System.Windows.Forms.dll", "System.Drawing.dll"})
        Try
            Dim res As System.CodeDom.Compiler.CompilerResults = _
                New Microsoft.VisualBasic.VBCodeProvider().CompileAssemblyFromSource(prm, src)
            If res.Errors.HasErrors Then
                For Each er As System.CodeDom.Compiler.CompilerError In res.Errors
                    msg &= er.ToString() & vbCrLf
                Next
                MsgBox(msg, MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The first type with a static Main of any visibility is run once: without arguments
            ' if it takes none, otherwise with args split on spaces as one string array.
            For Each t As Type In res.CompiledAssembly.GetTypes()
                Dim mi As MethodInfo = t.GetMethod("Main", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                If mi IsNot Nothing Then
                    If mi.GetParameters().Length = 0 Then
                        mi.Invoke(Nothing, Nothing)
                    Else
                        mi.Invoke(Nothing, New Object() {Split(Trim(args))})
                    End If
                    Exit Sub
                End If
            Next
            MsgBox(" Sub Main がありません : vbExec", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            ' Exceptions thrown inside Main also arrive here, wrapped by reflection, and are shown
            ' as a message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region

End Class
