' Handles the calculator's input line: a click on either enter button turns TextBox1's text into
' an expression, evaluates it with ev.EvalStr, and writes the echoed input and result to TextBox2
' and the running history. Accept removes line breaks and runs menu-typed commands (GViewer, name@
' text) directly, wrapping their outcome in braces. Other text goes through ZenToHan, which
' converts full-width characters to narrow ones outside brace or @ sections. oBoxMode and stockHis
' are reset before evaluation and read afterwards, so evaluation can set them.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Button1.Click, EnterToolStripButton.Click

        ' When another box is the current input target, the click is handed to Button4_Click
        ' instead.
        If txtB IsNot TextBox1 Then
            Button4_Click(sender, e)
            Return
        End If

        Dim rc, rs, buf As String
        rc = ""
        rs = ""
        oBoxMode = False : stockHis = ""

        AddListIn()
        buf = Accept(TextBox1.Text)
        rs = ev.EvalStr(buf)

        ' If evaluation switched oBoxMode on, the shown text comes from ev._GetStr and history
        ' records the input and stockHis but not rs.
        If oBoxMode Then
            rc = ev._GetStr(rs)
            history = history & ">" & TextBox1.Text & vbCrLf & stockHis & vbCrLf
        Else
            rc = ">" & TextBox1.Text & vbCrLf + stockHis + rs + vbCrLf
            history = history + rc
        End If

        ' Keeps the output as it was before this change.
        strUndo = TextBox2.Text
        If appendMode Then
            ' A line break is added only when the last output line is not empty, so the new echo
            ' starts on its own line.
            If TextBox2.Text <> "" AndAlso TextBox2.Lines(TextBox2.Lines.Length - 1) <> "" Then _
                TextBox2.AppendText(vbCrLf)
            TextBox2.AppendText(rc)
        Else
            AddListOut()
            TextBox2.Text = rc
            AddListOut()
            TextBox2.Select(0, 0)
        End If

        DispAngleMode(ev.AngleMode)
        DispAnsMode(ev.ansMode)
        TextBox1.Clear()

        rc = UCase(buf)

        ' grpMode skips refocusing once and is then cleared.
        If Not grpMode Then
            TextBox1.Focus()
        Else
            grpMode = False
        End If

        stockExpr = buf
    End Sub

    Private Function _Left(ByVal ss As String, ByVal n As Integer) As String
        Return Strings.Left(ss, n)
    End Function

    Private Function _Right(ByVal ss As String, ByVal n As Integer) As String
        Return Strings.Right(ss, n)
    End Function

    Public Function TrimCrLf(ByVal strs As String) As String
        Dim buf, rs As String
        Dim i As Integer
        rs = ""

        ' Each CR and each LF becomes a space, so a CRLF pair gives two spaces.
        For i = 1 To Len(strs)
            buf = Mid(strs, i, 1)
            Select Case buf
                Case vbCr, vbLf
                    buf = " "
            End Select

            rs = rs + buf
        Next

        Return rs
    End Function

    Public Function ZenToHan(ByVal strs As String) As String
        Dim buf1, buf2 As String
        Dim rs As String
        Dim i As Integer
        Dim nBlevel As Integer
        rs = "" : buf2 = "" : nBlevel = 0
        For i = 1 To Len(strs)
            buf1 = Mid(strs, i, 1)

            ' nBlevel tracks brace depth, and an @ at depth zero raises it as well. For "2×3@4×5",
            ' "×" becomes "*" before the @, and everything from the @ on is copied unchanged.
            If buf1 = "{" Then
                nBlevel = nBlevel + 1
            ElseIf buf1 = "}" Then
                nBlevel = nBlevel - 1
            ElseIf buf1 = "@" And nBlevel = 0 Then
                nBlevel = nBlevel + 1
            End If

            If nBlevel = 0 Then
                Select Case buf1
                    Case "×"
                        buf1 = "*"
                    Case "÷"
                        buf1 = "/"
                    ' buf2 holds the previous character, so an empty pair "()" becomes "({})".
                    Case ")"
                        If buf2 = "(" Then buf1 = "{})"
                End Select
                rs = rs + StrConv(buf1, VbStrConv.Narrow, 0)
            Else
                rs = rs + buf1
            End If
            buf2 = buf1
        Next
        Return rs
    End Function

    ''' <summary>
    ''' Turns the typed text into a line for EvalStr. The commands that the menus type (GViewer,
    ''' name@ text) are carried out here and their outcome comes back as a {…} literal.
    ''' </summary>
    Public Function Accept(ByVal strs As String) As String
        Dim i As Integer
        strs = Trim(TrimCrLf(strs))
        If strs = "GViewer" Then
            Dim GViewer1 As New Graph
            GViewer1.GViewer("")
            Return "{COMMAND}"
        End If
        ' The text before the @ picks the command. A WOLFRAM prefix in any case sends the rest to
        ' fWolframAlpha.
        i = SearchAtMark(strs)
        If i > 0 Then
            If UCase(_Left(strs, i - 1)) = "WOLFRAM" Then
                Dim MyBrowse As New MyBrowser
                Return "{" & MyBrowse.fWolframAlpha(Trim(Mid(strs, i + 1))) & "}"
            End If
            Return "{" & fRunVB(strs) & "}"
        End If
        Return Trim(ZenToHan(strs))
    End Function

    Private Sub MakeEcChildBat()
        ' An existing file is left as is. The batch runs up to nine arguments and then pauses.
        If System.IO.File.Exists("EcChild.bat") Then Return
        Dim strInsn As String = ""
        strInsn += "@echo off" & vbCrLf
        strInsn += "%1 %2 %3 %4 %5 %6 %7 %8 %9" & vbCrLf
        strInsn += "echo." & vbCrLf
        strInsn += "pause" & vbCrLf
        Try
            My.Computer.FileSystem.WriteAllText("EcChild.bat", strInsn, False, System.Text.Encoding.Default)
        Catch
            MsgBox(" Write error! : MakeEcChildBat", MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
