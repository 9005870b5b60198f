''' <summary>
''' ナンバープレース (9x9) を探索で解く
''' </summary>
Public Class clsSudoku

    ''' <summary>
    ''' Search unwinds as soon as the count passes this, so a puzzle with many solutions reports
    ''' exactly 101 and strAns holds 101 grids.
    ''' </summary>
    Const MAXANS As Integer = 100   'これを超えたら探索を打ち切る

    ''' <summary>
    ''' The cell index is row*9+column; NumPlace loads it, Search fills and empties it, and CanPut
    ''' and Layout read it.
    ''' </summary>
    Private g(80) As Integer        '盤面 0=空き
    Private nAns As Integer         '見つけた解の数
    ''' <summary>
    ''' Each solution's Layout text is appended here, one grid after another.
    ''' </summary>
    Private strAns As String        '見つけた解

    ''' <summary>
    ''' 数字だけを残す。全角数字は半角に、全角空白と "." は 0 にする。
    ''' </summary>
    Public Function ExtractNum(ByVal strS As String) As String
        Dim rs As String = ""
        Dim c As String
        For i As Integer = 1 To Len(strS)
            c = Mid(strS, i, 1)
            ' Full-width spaces and dots stand for empty cells, and any other non-digit is
            ' dropped, so "1.２ x" gives "102".
            If c = "　" Or c = "." Then
                rs &= "0"
            ElseIf c Like "[0-9０-９]" Then
                rs &= StrConv(c, VbStrConv.Narrow)
            End If
        Next
        Return rs
    End Function

    ''' <summary>
    ''' n = -1 : 81 桁でないか与えられた数字が 16 個未満, 0 : 解なし, それ以外 : 見つけた解の数
    ''' </summary>
    Public Function NumPlace(ByVal strS As String, ByRef n As Integer) As String
        Dim cnt As Integer = 0
        nAns = 0
        strAns = ""
        If Len(strS) <> 81 Then
            n = -1
            Return strS
        End If
        For i As Integer = 0 To 80
            ' Val of a single character is 0 for anything but a digit, so such a character counts
            ' as an empty cell.
            g(i) = Val(Mid(strS, i + 1, 1))
            If g(i) <> 0 Then cnt += 1
        Next
        If cnt < 16 Then
            n = -1
            Return Layout()
        End If
        '与えられた数字どうしの矛盾
        For i As Integer = 0 To 80
            If g(i) <> 0 Then
                Dim v As Integer = g(i)
                ' The given is lifted out first, because otherwise CanPut would find the cell's
                ' own value and reject every given.
                g(i) = 0
                If Not CanPut(i, v) Then
                    g(i) = v
                    n = 0
                    Return Layout()
                End If
                g(i) = v
            End If
        Next
        Search(0)
        n = nAns
        ' Backtracking resets every cell it fills, so with no solution the grid laid out is the
        ' puzzle as given.
        If n = 0 Then Return Layout()
        Return strAns
    End Function

    Private Sub Search(ByVal p As Integer)
        Do While p <= 80 AndAlso g(p) <> 0
            p += 1
        Loop
        If p > 80 Then
            nAns += 1
            strAns &= Layout()
            Return
        End If
        For v As Integer = 1 To 9
            If CanPut(p, v) Then
                g(p) = v
                Search(p + 1)
                ' Undo before the next value so that each candidate starts from the same board.
                g(p) = 0
                If nAns > MAXANS Then Return
            End If
        Next
    End Sub

    Private Function CanPut(ByVal p As Integer, ByVal v As Integer) As Boolean
        Dim r As Integer = p \ 9
        Dim c As Integer = p Mod 9
        ' This is the top-left cell of the 3x3 box: p=40 gives r=4, c=4 and b=30, and the loop
        ' then reads 30, 31, 32, 39, 40, 41, 48, 49, 50.
        Dim b As Integer = (r \ 3) * 27 + (c \ 3) * 3
        For i As Integer = 0 To 8
            If g(r * 9 + i) = v Or g(i * 9 + c) = v Or g(b + (i \ 3) * 9 + i Mod 3) = v Then Return False
        Next
        Return True
    End Function

    '9 桁 9 行と空行
    Private Function Layout() As String
        Dim rs As String = ""
        For r As Integer = 0 To 8
            For c As Integer = 0 To 8
                rs &= g(r * 9 + c)
            Next
            rs &= vbCrLf
        Next
        Return rs & vbCrLf
    End Function

End Class
