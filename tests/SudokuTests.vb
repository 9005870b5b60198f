''' <summary>
''' Tests clsSudoku directly, with no form: ExtractNum's filtering of grid text, and NumPlace's
''' result string and solution count. NumPlace takes 81 characters in row order, 0 for a blank,
''' returns each solution as a nine-line grid plus a blank line, and reports the count through its
''' ByRef argument: 1, 0, many, or -1 for a refused grid.
''' </summary>
Public Class SudokuTests

    Private Const PUZZLE As String = "530070000600195000098000060800060003400803001700020006060000280000419005000080079"
    Private Const SOLVED As String = "534678912672195348198342567859761423426853791713924856961537284287419635345286179"

    ''' <summary>
    ''' Formats one grid as NumPlace prints it: nine rows of 9 digits plus CRLF and a closing CRLF,
    ''' 9 × 11 + 2 = 101 characters.
    ''' </summary>
    Private Shared Function Grid(ByVal s As String) As String
        Dim rs As String = ""
        For r As Integer = 0 To 8
            rs &= s.Substring(r * 9, 9) & vbCrLf
        Next
        Return rs & vbCrLf
    End Function

    <Fact>
    Public Sub ExtractNumKeepsDigitsAndBlanks()
        Dim sd As New clsSudoku
        ' ３ becomes 3, while the full-width space and "." count as blanks (0); x, | and the line
        ' break are dropped, which gives 53000.
        Assert.Equal("53000", sd.ExtractNum("5３　.x|0" & vbCrLf))
    End Sub

    <Fact>
    Public Sub SolvesAPuzzleWithOneSolution()
        Dim n As Integer
        Assert.Equal(Grid(SOLVED), New clsSudoku().NumPlace(PUZZLE, n))
        Assert.Equal(1, n)
    End Sub

    <Fact>
    Public Sub ContradictingGivensHaveNoSolution()
        Dim n As Integer
        Dim bad As String = "55" & PUZZLE.Substring(2)
        ' Two 5s in the first row contradict, so the input grid itself comes back with count 0.
        Assert.Equal(Grid(bad), New clsSudoku().NumPlace(bad, n))
        Assert.Equal(0, n)
    End Sub

    <Fact>
    Public Sub FewGivensGiveSeveralSolutions()
        Dim n As Integer
        ' the first five rows of the puzzle only: 17 givens
        Dim s As String = PUZZLE.Substring(0, 45) & New String("0"c, 36)
        Dim rs As String = New clsSudoku().NumPlace(s, n)
        ' Each of the 101 solutions is printed as a 101-character grid.
        Assert.Equal(101, n)
        Assert.Equal(101 * Grid(SOLVED).Length, rs.Length)
    End Sub

    <Fact>
    Public Sub TooFewGivensOrDigitsAreRefused()
        Dim n As Integer
        ' The first three rows hold 10 givens; such a grid is refused with -1, and the input comes
        ' back as printed, as does a three-digit string.
        Dim s As String = PUZZLE.Substring(0, 27) & New String("0"c, 54)
        Assert.Equal(Grid(s), New clsSudoku().NumPlace(s, n))
        Assert.Equal(-1, n)
        Call New clsSudoku().NumPlace("123", n)
        Assert.Equal(-1, n)
    End Sub

End Class
