''' <summary>
''' Checks the clsBigNum digit generators against known values: CalcPi and CalcPi2 against a
''' 50-place pi prefix, CalcPi also for its length at 12000 places, and StrSqr for √2 and for an
''' input longer than the digits asked for.
''' </summary>
Public Class BigNumTests

    Private Const PI50 As String = "3.14159265358979323846264338327950288419716939937510"

    <Fact>
    Public Sub CalcPiGivesPiDigits()
        Dim bn As New clsBigNum
        Dim s As String = bn.CalcPi(50).Replace(vbCrLf, "").Replace(" ", "")
        Assert.StartsWith(PI50, s)
        ' a limb holds 18 digits, so 12000 digits stay within the limbs
        s = bn.CalcPi(12000).Replace(vbCrLf, "").Replace(" ", "")
        ' That is "3." plus 12000 digits, with no digit lost or added.
        Assert.Equal(2 + 12000, s.Length)
        Assert.StartsWith(PI50, s)
    End Sub

    <Fact>
    Public Sub CalcPi2GivesPiDigits()
        Dim bn As New clsBigNum
        Dim s As String = bn.CalcPi2(50).Replace(vbCrLf, "").Replace(" ", "")
        Assert.StartsWith(PI50, s)
    End Sub

    <Fact>
    Public Sub StrSqrGivesSquareRootDigits()
        Dim bn As New clsBigNum
        Dim s As String = bn.StrSqr(30, "2").Replace(vbCrLf, "").Replace(" ", "")
        Assert.Contains("1.41421356237309504880168872420", s)
        ' an input longer than the digits asked for
        Assert.Equal("2" & StrDup(100, "0") & "." & StrDup(5, "0"), bn.StrSqr(5, "4" & StrDup(200, "0")))
    End Sub

End Class
