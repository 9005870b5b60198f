''' <summary>
''' Drives clsEvalCalc.EvalStr, which takes one input line and returns the result as text. It is
''' checked through operators, variables, sequences, exact decimals, text functions, error messages,
''' nesting depth, angle modes and output formats. Sequences and strings are written in braces, with
''' a space or comma between items and a colon between matrix rows. Several checks depend on state
''' kept between calls within one test, such as ANS, variables, the angle mode and the format
''' settings.
''' </summary>
Public Class EvalCalcTests

    Private ReadOnly ev As New clsEvalCalc

    <Fact>
    Public Sub ArithmeticFollowsVbPrecedence()
        Assert.Equal("7", ev.EvalStr("1+2*3"))
        ' Unary minus binds looser than ^, so -2^2 is -(2^2).
        Assert.Equal("-4", ev.EvalStr("-2^2"))
        ' ^ groups to the left, so (2^3)^2 = 64, not 2^9.
        Assert.Equal("64", ev.EvalStr("2^3^2"))
        Assert.Equal("9", ev.EvalStr("(1+2)*3"))
        Assert.Equal("1500", ev.EvalStr("1.5E3"))
        Assert.Equal("3.1415926536", ev.EvalStr("π"))
        Assert.Equal("3", ev.EvalStr("√4+1"))
        Assert.Equal("110", ev.EvalStr("TAX(100)"))
        Assert.Equal("", ev.EvalStr(""))
    End Sub

    <Fact>
    Public Sub VariablesAnsAndEval()
        Assert.Equal("5", ev.EvalStr("A=5"))
        Assert.Equal("5", ev.EvalStr("AtoZ(1)"))
        Assert.Equal("10", ev.EvalStr("a*2"))
        ' ANS holds the previous result, which is 10 here.
        Assert.Equal("11", ev.EvalStr("ANS+1"))
        Assert.Equal("{2+3}", ev.EvalStr("$f={2+3}"))
        Assert.Equal("5", ev.EvalStr("EVAL($f)"))
        ' $f sits in slot 6 of the string variables, as A sits in slot 1 of the numeric ones.
        Assert.Equal("{2+3}", ev.EvalStr("StrAtoZ(6)"))
    End Sub

    <Fact>
    Public Sub SequenceFunctions()
        Assert.Equal("{2 * 2 * 3}", ev.EvalStr("PRMS(12)"))
        Assert.Equal("5", ev.EvalStr("MAXS({3 1 4 1 5})"))
        Assert.Equal("1", ev.EvalStr("MINS({3,1,4})"))
        Assert.Equal("2", ev.EvalStr("StSg(1,{2 4 6})"))
        Assert.Equal("{19 22 : 43 50}", ev.EvalStr("MatMult({1 2 : 3 4},{5 6 : 7 8})"))
        Assert.Equal("{0 : 0 : 1}", ev.EvalStr("Cross2({1 0 0},{0 1 0})"))
        ' The augmented rows 2x+y=3 and x-y=0 give x=1 and y=1.
        Assert.Equal("{1 1}", ev.EvalStr("LSolve({2 1 3 : 1 -1 0})"))
        ' A square matrix gives a single number: -2 = 1·4 − 2·3.
        Assert.Equal("-2", ev.EvalStr("LSolve({1 2 : 3 4})"))
        Assert.StartsWith("ERROR", ev.EvalStr("LSolve({1 2 3})"))
    End Sub

    <Fact>
    Public Sub ExactNumberFunctions()
        ' The first argument is 1 to add and -1 to subtract, and results drop a leading zero, so
        ' 0.1+0.2 is ".3" and 0.75-10 is "-9.25".
        Assert.Equal("{.3}", ev.EvalStr("LAddSub(1,{0.1},{0.2})"))
        Assert.Equal("{-9.25}", ev.EvalStr("LAddSub(-1,{0.75},{10})"))
        Assert.Equal("{3.375}", ev.EvalStr("LMul({1.5},{2.25})"))
        ' The first argument sets how many decimals the division keeps, here 20 threes.
        Assert.Equal("{.33333333333333333333}", ev.EvalStr("LDiv(20,{1},{3})"))
        Assert.Equal("{7.5}", ev.EvalStr("CutZero({007.500})"))
    End Sub

    <Fact>
    Public Sub TextFunctions()
        Assert.Equal("{acac}", ev.EvalStr("REPLACE({abcabc},{b})"))
        Assert.Equal("{aXcaXc}", ev.EvalStr("REPLACE({abcabc},{b},{X})"))
        Assert.Equal("{ABC}", ev.EvalStr("STRCONV({abc}," & CInt(VbStrConv.Uppercase) & ")"))
    End Sub

    <Fact>
    Public Sub ErrorsGiveOneMessageLine()
        ' Errors come back as ERROR, a line break, then a space and one message naming the
        ' offending token or function.
        Assert.Equal("ERROR" & vbCrLf & " 0 で割ることはできません : /", ev.EvalStr("1/0"))
        Assert.Equal("ERROR" & vbCrLf & " 関数名が不適 : FOO", ev.EvalStr("FOO(1)"))
        Assert.Equal("ERROR" & vbCrLf & " 括弧が不適 : )", ev.EvalStr("(1+2"))
        Assert.Equal("ERROR" & vbCrLf & " 引数の数が不適 : SIN", ev.EvalStr("SIN(1,2)"))
        Assert.Equal("ERROR" & vbCrLf & " 引数が不適 : MAXS", ev.EvalStr("MAXS({})"))
        Assert.Equal("ERROR" & vbCrLf & " 名前が不適 : XY", ev.EvalStr("XY+1"))
    End Sub

    <Fact>
    Public Sub DepthLimitsNestedEval()
        Assert.StartsWith("ERROR", ev.EvalStr("EVAL({EVAL({1})})"))
        Assert.Equal("", ev.EvalStr("DEPTH_2"))
        Assert.Equal("1", ev.EvalStr("EVAL({EVAL({1})})"))
        ' Puts the depth setting back to DEPTH_1.
        ev.EvalStr("DEPTH_1")
    End Sub

    <Fact>
    Public Sub AngleModes()
        ev.AngleMode = 0
        Assert.Equal("0.5", ev.EvalStr("SIN(30)"))
        Assert.Equal("90", ev.EvalStr("ASIN(1)"))
        ev.AngleMode = 2
        ' Mode 2 is grads: 200 grads is a half turn, so the cosine is -1.
        Assert.Equal("-1", ev.EvalStr("COS(200)"))
        ev.AngleMode = 1
        Assert.Equal("1", ev.EvalStr("SIN(PI/2)"))
        Assert.Equal(2, New clsEvalCalc(2).AngleMode)
    End Sub

    <Fact>
    Public Sub ResultFormatting()
        ev.ansMode = 3
        Assert.Equal("1,234,567.5", ev.EvalStr("1234567.5"))
        Assert.Equal("-1,234", ev.EvalStr("-1234"))
        ev.ansMode = 4
        ' Mode 4 groups by four digits, so 1234567 becomes 123,4567.
        Assert.Equal("123,4567", ev.EvalStr("1234567"))
        ev.ansMode = 0
        ev.divScale = 2
        Assert.Equal("0.33", ev.EvalStr("1/3"))
        ev.divScale = 10
        ev.alignR = 6
        Assert.Equal("    12", ev.EvalStr("12"))
    End Sub

    <Fact>
    Public Sub AnalSeqSplitsRowsAndItems()
        ev.AnalSeq("800,600")
        ' seq(0) holds the item count, and the items follow it.
        Assert.Equal(New String() {"2", "800", "600"}, ev.seq.ToArray())
        ev.AnalSeq("{1 2 3 : 4 5 6}")
        Assert.Equal("6", ev.seq(0))
        ' MatAdd breaks its result into rows of the first row's width
        Assert.Equal("{2 3 4 : 5 6 7}", ev.EvalStr("MatAdd({1 2 3 : 4 5 6},{1 1 1 1 1 1})"))
        Assert.Equal("1+2", ev._GetStr("x{1+2}"))
    End Sub

End Class
