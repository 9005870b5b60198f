' Handles Form1's buttons, toolbar items and menu commands for a calculator that evaluates
' expressions kept in TextBox2 through the clsEvalCalc instance ev. Button8_Click gathers the
' marked lines of TextBox2, runs each through Accept and ev.EvalStr, and replaces TextBox2 with
' the echoed expressions and their results, also appending them to history. Before most
' replacements of TextBox2 the old text goes to strUndo and AddListOut is called both before and
' after the change, so both the old and the new text pass through it. Menu items for angle unit,
' digit grouping, scale and tax write straight into ev's settings, and DispAngleMode and
' DispAnsMode keep the check marks in step with them. A left Click on a control runs its main
' action, while MouseDown with the right button runs a second one.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '**** 変数 ******************************************************************************
    Public ev As New clsEvalCalc        '' 計算機
    'OpenFileDialog1.Filter用（VB クラス教室/フォームクラス(13)ダイアログ参照）
    Public passWord As String = DW                  ''パスワード
    ''' <summary>
    ''' Grows by the whole output of each Run and is never trimmed here; the Log button shows it and
    ''' SaveLog appends it to a file.
    ''' </summary>
    Public history As String = ""
    ''' <summary>
    ''' Holds the TextBox2 text as it was at the start of the last Run or RUN@VB, and the Load
    ''' button puts it back; the New confirmation clears it.
    ''' </summary>
    Public loadFile As String = ""
    ''' <summary>
    ''' Receives the previous TextBox2 text before each handler here replaces or clears it.
    ''' </summary>
    Public strUndo As String = ""
    ''' <summary>
    ''' Mirrored into ev.AngleMode each time it changes; the right-click cycle depends on the values
    ''' being exactly 0, 1 and 2.
    ''' </summary>
    Private angleMode As Integer = 1                ''度=0, ラジアン=1 (標準値)
    Private stockExpr As String = "0"               ''RUNVBできるかどうか記録
    Public hints As String = ""                     ''ヒント記録
    ''' <summary>
    ''' Run fills indices 1 to at most 100 and leaves index 0 unused, so MAXEXPRLIST must be at
    ''' least 101.
    ''' </summary>
    Private expr(MAXEXPRLIST - 1) As String         ''ボタン「Run」により実行中の行 >++, >>>+++ を格納
    ''' <summary>
    ''' The text box that Cut, Copy and Paste act on; the constructor sets it again after
    ''' InitializeComponent has created the controls.
    ''' </summary>
    Public txtB As TextBox = TextBox1               ''重複クリック動作
    Public grpMode As Boolean = False               '''ファイル・ドロップ時 警告メッセージ表示なし
    Private exprListOut As New List(Of String)      ''TextBox2表示 --> コマンド・バッファ。Upキーで戻る。
    Private cntListOut As Integer = 0               ''exprListOut List(Of String)配列の添字 カウンタ
    Private exprListIn As New List(Of String)       ''TextBox1入力 --> 式リスト。Upキーで戻る。
    Private cntListIn As Integer = 0                ''exprListIn List(Of String)配列の添字 カウンタ
    Public oBoxMode As Boolean = False              ''obox表記
    Public stockHis As String = ""                  ''History一時退避場所 不使用
    Public strFind As String = ""
    Public strReplace As String = ""
    Public ubMode As Integer = 0                    ''UBファイル CPU時間測定マーク check:=4,11,
    Public strLogTmp As String = ""                 ''log箇所を保存する
    Public mySelectedPath As String = ""            ''選択ファイル・フォルダ（パス）
    Public myHtmlTmpPath As String = ""             ''html一時ファイル（パス）しかも削除しない（できない！）

    Private stWidth As Integer = 640                ''デフォルト幅 VB クラス教室/フォームクラス(14)置き場所と大きさの記憶
    Private stHeight As Integer = 480               ''デフォルト高さ
    ''' <summary>
    ''' The help HTML URL is built by appending the file name directly to this value, so it has to
    ''' end with a path separator.
    ''' </summary>
    Private sStartUpPath As String = getStartupPath()  ''デフォルト のパス
    ''' <summary>
    ''' fRunVB sets this back to 0, and typing "@" alone in TextBox1 and pressing the Log button
    ''' toggles it between 0 and 1.
    ''' </summary>
    Private appendMode As Integer = 0               ''append_モード 追記=0, 置き換え=1
    Private codingMode As Integer = 0               ''coding_:- モード - 0=標準, 1=オリジナル
    Private intKeyList As Integer = 1               ''キーリスト 1 or 2
    Private isShowingKbrd As Boolean = False
    ''' <summary>
    ''' テキストボックス2内に、Atマークを返す関数(VB2010 クラス教室/アプリケーション クラス(18)より)
    ''' </summary>
    ''' <param name="strS">テキストボックス2 選択部内</param>
    ''' <returns>位置番号を返す</returns>
    Public Function SearchAtMark(strS As String) As Integer
        ' Walks from the first character and returns the 1-based position of the first "@", but
        ' stops at the first character that is neither accepted by ev.IsAlNum2 nor "$". For
        ' example, "ab$@x" returns 4, while "a b@" returns 0 because the space ends the scan.
        Dim i As Integer
        Dim c As String = ""
        For i = 1 To Len(strS)
            c = Mid(strS, i, 1)
            If c = "@" Then Return i
            If Not ev.IsAlNum2(c) And c <> "$" Then Exit For
        Next i
        Return 0
    End Function
    ''' <summary>
    ''' OSコマンド実行関数
    ''' </summary>
    ''' <param name="strInput">実行ファイル等</param>
    Private Function fRunVB(strInput As String) As String
        ' Launches Run_VB.bat and does not wait for it. It returns "COMMAND" if the start succeeds
        ' and "ShellError" if it fails or there is nothing to run.
        Dim strCmd As String
        appendMode = 0
        Dim p As New System.Diagnostics.Process()
        p.StartInfo.FileName = "Run_VB.bat"
        ' UCase makes "run@vb" match as well. That case writes TextBox2 to vbtmp.vb, passes that
        ' file to the batch file, and refuses to run when TextBox2 is empty.
        Select Case UCase(strInput)
            Case "RUN@VB"
                If TextBox2.Text = "" Then Return "ShellError"
                p.StartInfo.Arguments = "vbtmp.vb"
                myFileSave("vbtmp.vb")
                loadFile = TextBox2.Text
            Case Else
                strCmd = strInput.Substring(InStrRev(strInput, "@")).Trim()
                If strCmd = "" Then Return "ShellError"
                ' A command that contains a space is wrapped in double quotes so the batch file
                ' gets it as a single argument.
                If InStr(strCmd, " ") <> 0 Then
                    strCmd = Chr(34) & strCmd & Chr(34)
                End If
                p.StartInfo.Arguments = strCmd
        End Select
        Try
            p.Start()
            strInput = "COMMAND"
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            strInput = "ShellError"
        End Try
        ' Dispose only releases this Process object; a program that has already started keeps
        ' running.
        p.Dispose()
        Return strInput
    End Function
    ''' <summary>
    ''' VB2010 クラス教室/アプリケーション クラス(16)OSコマンド実行
    ''' </summary>
    Private Function SplitCmd(strCmd As String) As Integer
        ' Returns the 1-based index of the first space outside double quotes, since each quote
        ' flips sw. For example, with the text made of a quote, a, space, b, quote, space, c, the
        ' space at 3 is inside quotes and the result is 6. With no such space the loop ends and
        ' Len + 1 is returned.
        Dim sw As Boolean = True
        Dim i As Integer, s As String
        For i = 1 To Len(strCmd)
            s = Mid(strCmd, i, 1)
            If s = Chr(34) Then sw = Not sw
            If s = " " Then If sw Then Exit For
        Next
        Return i
    End Function
    ''' <summary>
    ''' ラジアン・デグリー・グラード反映
    ''' </summary>
    ''' <remarks>VB2010クラス教室/チェックイメージ2</remarks>
    Private Sub DispAngleMode(ByVal n As Double)
        ' Only 0, 1 and 2 change the check states; any other value leaves them as they were. Each
        ' checked item then gets ImageAndText so its check image shows, and the others show text
        ' only.
        Select Case n
            Case 0
                CSRToolStripButton.Text = "D"
                DegDToolStripMenuItem.Checked = True
                RadRToolStripMenuItem.Checked = False
                GradGToolStripMenuItem.Checked = False
            Case 1
                CSRToolStripButton.Text = "R"
                DegDToolStripMenuItem.Checked = False
                RadRToolStripMenuItem.Checked = True
                GradGToolStripMenuItem.Checked = False
            Case 2
                CSRToolStripButton.Text = "G"
                DegDToolStripMenuItem.Checked = False
                RadRToolStripMenuItem.Checked = False
                GradGToolStripMenuItem.Checked = True
        End Select
        '' チェックマーク
        If DegDToolStripMenuItem.Checked Then
            DegDToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Else
            DegDToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        End If
        If RadRToolStripMenuItem.Checked Then
            RadRToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Else
            RadRToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        End If
        If GradGToolStripMenuItem.Checked Then
            GradGToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Else
            GradGToolStripMenuItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        End If
    End Sub
    Private Sub DispAnsMode(ByVal n As Double)
        ' Only 0, 3 and 4 match the three grouping items; any other value leaves the checks
        ' unchanged. The display-style pass below then shows the check image on the item that is
        ' checked.
        Select Case n
            Case 0
                Comma0ToolStripMenuItem1.Checked = True
                Comma3ToolStripMenuItem1.Checked = False
                Comma4ToolStripMenuItem1.Checked = False
            Case 3
                Comma0ToolStripMenuItem1.Checked = False
                Comma3ToolStripMenuItem1.Checked = True
                Comma4ToolStripMenuItem1.Checked = False
            Case 4
                Comma0ToolStripMenuItem1.Checked = False
                Comma3ToolStripMenuItem1.Checked = False
                Comma4ToolStripMenuItem1.Checked = True
        End Select
        '' チェックマーク
        If Comma0ToolStripMenuItem1.Checked Then
            Comma0ToolStripMenuItem1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Else
            Comma0ToolStripMenuItem1.DisplayStyle = ToolStripItemDisplayStyle.Text
        End If
        If Comma3ToolStripMenuItem1.Checked Then
            Comma3ToolStripMenuItem1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Else
            Comma3ToolStripMenuItem1.DisplayStyle = ToolStripItemDisplayStyle.Text
        End If
        If Comma4ToolStripMenuItem1.Checked Then
            Comma4ToolStripMenuItem1.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Else
            Comma4ToolStripMenuItem1.DisplayStyle = ToolStripItemDisplayStyle.Text
        End If
    End Sub
    ''' <summary>
    ''' 切り取り
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, CLSToolStripButton.Click
        ' A selection in either box triggers a cut, but the cut always acts on the box txtB refers
        ' to. With no selection, the input line is saved through AddListIn and then cleared.
        If TextBox1.SelectionLength > 0 Or TextBox2.SelectionLength > 0 Then
            txtB.Cut()
            txtB.Focus()
        Else
            AddListIn() : TextBox1.Clear() : TextBox1.Focus() '' clear, #cls, >#cls
        End If
    End Sub
    Private Sub Button2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown, CLSToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Clears the output box on right-click. The old text stays available in strUndo.
            strUndo = TextBox2.Text : AddListOut() : TextBox2.Clear() : AddListOut() '' clear TextBox2
        End If
    End Sub
    ''' <summary>
    ''' TextBox2スクロールテキスト用
    ''' </summary>
    Private Sub ScrollToCaretB()
        ' Puts the caret after the last character so ScrollToCaret brings the end of the output
        ' into view.
        TextBox2.Select(TextBox2.Text.Length, 0)
        TextBox2.Focus()
        TextBox2.ScrollToCaret()
    End Sub
    ''' <summary>
    ''' テキストボックス2 表示=Show, Append（追記） ★操作可能★
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, LogToolStripButton.Click, LogToolStripMenuItem.Click
        ' A lone "@" in the input box makes this button a switch for appendMode instead of showing
        ' history.
        If Trim(TextBox1.Text) = "@" Then
            appendMode = (appendMode + 1) Mod 2
            TextBox1.Clear() : TextBox1.Focus() : Exit Sub
        End If
        ' Replaces TextBox2 with everything accumulated in history, then scrolls to its end.
        strUndo = TextBox2.Text : AddListOut() : TextBox2.Text = history : AddListOut()
        ScrollToCaretB() '' End遅い＆調整のためScrollToCaretBが必要（OK）
    End Sub
    ''' <summary>
    ''' 動作モード
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click, CSRToolStripButton.Click
        ' Moves focus away and back so TextBox1 ends up active.
        TextBox2.Focus() : TextBox1.Focus()
        TextBox1.SelectionLength = 0 '' SelectionLength=0記述で青色消える アクティブにならない文字列が入っている場合の対策 (KEYS仕様)
    End Sub
    Private Sub Button4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseDown, CSRToolStripButton.MouseDown
        ' Right-click steps through the angle units with Mod 3, so from 2 the next value is 0. The
        ' same value goes to ev and to the check marks.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            '' D → R → G → D
            angleMode = (angleMode + 1) Mod 3 : ev.AngleMode = angleMode : DispAngleMode(ev.AngleMode)
        End If
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click, RecallToolStripButton.Click
        ' Copies text from TextBox2 into TextBox1 at the caret, replacing any selection there.
        ' str1 and str2 are the parts of TextBox1 before and after that selection.
        Dim p1 As Integer = Me.TextBox1.SelectionStart
        Dim n1 As Integer = Me.TextBox1.SelectionLength
        Dim p2 As Integer = Me.TextBox2.SelectionStart
        Dim n2 As Integer = Me.TextBox2.SelectionLength
        Dim yy, zz As Integer
        Dim str1 As String = _Left(TextBox1.Text, p1)
        Dim str2 As String = Mid(TextBox1.Text, p1 + 1 + n1)
        Dim strB As String
        ' A selection in TextBox2 is inserted as one line, with CRLF turned into spaces. For
        ' example, "1+" with the caret at 2 and "3" selected becomes "1+3", with the caret at 3.
        If n2 <> 0 Then
            strB = Mid(TextBox2.Text, p2 + 1, n2)
            strB = Replace(strB, vbCrLf, Space(1))
            TextBox2.SelectionLength = 0
            TextBox1.Text = str1 + strB + str2 : TextBox1.SelectionStart = p1 + Len(strB)
        ElseIf TextBox2.Text <> "" And txtB Is TextBox1 And p2 = 0 Then  '' load last
            ' With no selection, focus on TextBox1 and the TextBox2 caret at the very start, the
            ' first line is recalled without its leading ">".
            If _Left(TextBox2.Lines(0), 1) = ">" Then
                TextBox1.Text = Mid(TextBox2.Lines(0), 2)
            Else : TextBox1.Text = TextBox2.Lines(0)
            End If
            TextBox1.SelectionStart = Len(TextBox1.Text)
        Else
            ' Otherwise the text from the TextBox2 caret onward decides what is recalled.
            strB = Mid(TextBox2.Text, p2 + 1)
            Dim textBox2Len As Long = Len(TextBox2.Text)
            ' A caret at a line end, or at the end of non-empty text, recalls the whole line given
            ' by rowPos() - 1, without a leading ">".
            If _Left(strB, 1) = vbCr Or (TextBox2.SelectionStart = textBox2Len And textBox2Len <> 0) Then '' ＝の右に切れ目があった場合を考慮 & 最終文字
                yy = rowPos() - 1   '' 小計列
                If _Left(TextBox2.Lines(yy), 1) = ">" Then
                    strB = Mid(TextBox2.Lines(yy), 2)
                Else
                    strB = TextBox2.Lines(yy)
                End If

                ' Joins continuation lines. A line ending in " _" loses only the underscore, so
                ' the space stays, and the next line is appended. For example, "a _" followed by
                ' "b" becomes "a b". The loop ends once a line no longer ends that way.
                Do While InStr(_Right(strB, 2), " _")
                    strB = _Left(strB, Len(strB) - 1)
                    yy += 1
                    If yy < TextBox2.Lines.Length Then strB += TextBox2.Lines(yy)
                Loop

                TextBox1.Text = strB : TextBox1.SelectionStart = Len(TextBox1.Text)
            Else : zz = InStr(strB, vbCr)  '' 小計列から探す（小計列には入っていないはず・・常に0をもつ小計列からの探査は間違い）
                ' A caret inside a line recalls just the word from the caret up to the line break
                ' or the next space. For example, a caret before "12.5 abc" inserts "12.5".
                If zz <> 0 Then strB = _Left(strB, zz - 1)
                zz = InStr(strB, Chr(32))
                If zz <> 0 Then strB = _Left(strB, zz - 1)
                TextBox1.Text = str1 + strB + str2 : TextBox1.SelectionStart = p1 + Len(strB)
            End If
        End If
        TextBox1.Focus() : TextBox1.SelectionLength = 0 '' SelectionLength=0記述で青色消える アクティブにならない文字列が入っている場合の対策 (KEYS仕様)
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click, LoadToolStripButton.Click
        ' Restores the text saved by the last Run, RUN@VB or New confirmation.
        strUndo = TextBox2.Text : AddListOut() : TextBox2.Text = loadFile : AddListOut()
        TextBox2.Focus() : TextBox2.SelectionLength = 0
    End Sub
    Private Sub Button6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseDown, LoadToolStripButton.MouseDown
        ' A right-click reloads the log file named here through myFileLoad.
        If e.Button = Windows.Forms.MouseButtons.Right Then myFileLoad("EcLogTmp.txt") '' 終了時のログ
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, HintsToolStripButton.Click
        ' Replaces the output box with the stored hints and scrolls to the caret.
        strUndo = TextBox2.Text : AddListOut() : TextBox2.Clear() '' clear TextBox2
        TextBox2.Text = hints : AddListOut()
        TextBox2.Focus() : ScrollToCaretT()
    End Sub
    Private Sub Button7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseDown, HintsToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' Process.Start on a file name opens it with the program associated with its type;
                ' any failure is only reported in a message box.
                Process.Start(HINTSFILE)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, RunToolStripButton.Click, RunRToolStripMenuItem.Click
        ' Runs TextBox2. Lines starting with ">", lines starting with "#" or "'", and ">>" ...
        ' "<<" blocks are collected into expr. Every other line, including earlier result lines,
        ' is skipped. Each entry is then echoed, and each expression is followed by its result.
        Dim xx As Integer
        Dim evS As String : Dim strComment, strBase, exprLine As String

        '' <* 拡張子関連付け *>
        If Strings.Left(TextBox1.Text, 1) = "." Then
            ' An input line starting with "." is handed to RunAssociations instead of running
            ' TextBox2.
            AddListIn() : RunAssociations() : Exit Sub '' MYEVRUN# files>|<files>, or ##Command##
        End If

        ' Only the first and last 16 characters are examined, lower-cased. A product of two InStr
        ' results is non-zero only when both tags are found.
        Dim a1 As String = LCase(Strings.Left(TextBox2.Text, 16)), a2 As String = LCase(Strings.Right(TextBox2.Text, 16)) '' html as file
        ' Text that begins with "<html>" and ends with "</html>", or the same for script tags
        ' within those 16-character windows, is shown in MyBrowser and not evaluated. Empty text,
        ' or text starting with ">>>", does nothing.
        If Not (InStr(a1, "<html>") * InStr(a2, "</html>") = 0) Or Not (InStr(a1, "<script") * InStr(a2, "</script>") = 0) Then
            Dim evBrowser As New MyBrowser : evBrowser.OpenDocument(Me.TextBox2.Text) : Exit Sub
        ElseIf TextBox2.Text = "" Or Strings.Left(TextBox2.Text, 3) = ">>>" Then
            Exit Sub
        End If

        ' The statement that follows saves TextBox2 to both strUndo and loadFile before the
        ' results overwrite it, which lets Load bring the source back.
        evS = "" : strComment = "" : strBase = "" : exprLine = ""

        '''VB2010クラス教室/アプリケーションクラス(16)
        '' - 1 通常の式を複数行実行させることができる方法 strBaseにて行う
        strUndo = TextBox2.Text : AddListOut() : loadFile = TextBox2.Text
        Me.TextBox2.Focus() : Me.TextBox2.SelectionLength = 0

        ' Anything over 1024 lines asks for confirmation; any answer other than OK abandons the
        ' run before anything is evaluated.
        If TextBox2.Lines.Length > 1024 Then
            Dim msg As String = "Continue ?" & vbCrLf & TextBox2.Lines.Length & " lines."
            Dim myAns As Integer = MsgBox(msg, MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "EvalCalc : Run")
            If myAns <> MsgBoxResult.Ok Then Exit Sub
        End If

        ' xx counts the entries stored. Each branch increments it and, once it would pass 100,
        ' steps back and stops, so lines after the hundredth entry are dropped without notice.
        xx = 0
        For i As Integer = 0 To TextBox2.Lines.Length - 1
            exprLine = Strings.Left(TextBox2.Lines(i), 1)
            If TextBox2.Lines(i) = ">>" Then
                xx = xx + 1 : If xx > 100 Then xx = xx - 1 : Exit For
                ' A ">>" block joins every following line, with leading spaces trimmed, up to a
                ' bare "<<" line, and is stored with a ">" prefix so the second loop treats it as
                ' one expression. A ">>" on the last line opens an empty block.
                expr(xx) = ">"
                If i < TextBox2.Lines.Length - 1 Then i = i + 1 : expr(xx) &= LTrim(TextBox2.Lines(i))
                While i < TextBox2.Lines.Length - 1
                    i = i + 1
                    If TextBox2.Lines(i) = "<<" Then Exit While
                    expr(xx) += LTrim(TextBox2.Lines(i))
                End While
            ElseIf exprLine = ">" Then
                ' A ">" line is one expression. Each " _" ending is replaced by a single space and
                ' the next line is appended with its leading spaces removed, so "> 1 + _" and "
                ' 2" become "> 1 + 2".
                xx = xx + 1 : If xx > 100 Then xx = xx - 1 : Exit For
                expr(xx) = TextBox2.Lines(i)
                ' The bound check stops the joining at the last line even if that line still ends
                ' in " _".
                While _Right(expr(xx), 2) = " _" AndAlso i < TextBox2.Lines.Length - 1
                    expr(xx) = _Left(expr(xx), Len(expr(xx)) - 2) & Space(1) '' transform space " _"
                    i = i + 1 : expr(xx) += LTrim(TextBox2.Lines(i))
                End While
            ElseIf exprLine = "#" Or exprLine = "'" Then '' #-- conrol, or # string ---
                ' Comment and control lines are stored unchanged so they are echoed in order among
                ' the results.
                xx = xx + 1 : If xx > 100 Then xx = xx - 1 : Exit For
                expr(xx) = TextBox2.Lines(i)
            End If '' else "not attention mark" : -- throuh --
        Next i

        ' strComment is overwritten on every pass and then appended to evS, so evS keeps every
        ' entry in order.
        For i As Integer = 1 To xx
            exprLine = Strings.Left(expr(i), 1)
            If exprLine = "#" Or exprLine = "'" Then
                strComment = (expr(i)) & vbCrLf
            Else
                ' The ">" mark is removed before Accept and put back in the echo, so the output
                ' can be run again and its result lines will be skipped.
                If exprLine = ">" Then expr(i) = Mid(expr(i), 2)
                strBase = Accept(expr(i))
                ' The result is written on its own line with no mark, which is why a second Run
                ' ignores it.
                strComment = ">" & strBase & vbCrLf & ev.EvalStr(strBase) & vbCrLf
            End If
            evS += strComment
        Next i

        ' The run output is added to history and also becomes the new TextBox2 content.
        history = history + evS : TextBox2.Text = evS : AddListOut()

        TextBox2.Select(0, 0)
        DispAngleMode(ev.AngleMode) '' Angle Mode チェック
        ScrollToCaretB()

        ' a1 was captured before the run, so text that began with "@" is cleared after evaluation
        ' even though its results remain in history.
        If Trim(TextBox1.Text) = "@" Or Strings.Left(a1, 1) = "@" Then '' 1.0.4 KEYS
            strUndo = TextBox2.Text : AddListOut()
            TextBox2.Clear() : AddListOut() : TextBox1.Clear() : TextBox1.Focus()
        End If
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        MyCopy()
    End Sub
    ''' <summary>
    ''' コピー
    ''' </summary>
    Private Sub MyCopy()
        ' One button does three jobs. It copies a selection and moves the caret to the selection's
        ' end. With nothing selected, it pastes clipboard text. Otherwise it only focuses txtB.
        If txtB.SelectionLength > 0 Then '' コピー選択時
            txtB.Copy() : txtB.Focus() : txtB.SelectionStart += txtB.SelectionLength : txtB.SelectionLength = 0
        ElseIf Clipboard.ContainsText() Then  '' クリップボードの内容チェック
            txtB.Paste() : txtB.Focus()
        Else
            txtB.Focus() : txtB.SelectionLength = 0 '*** focus/select ***
        End If
    End Sub
    ''' <summary>
    ''' Passes two fixed inputs to the evaluator, then clears both boxes, keeping the old output in
    ''' strUndo and the input in the input list.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click, NewNToolStripMenuItem.Click, NewToolStripButton.Click
        '' claer 以降の内容, normal
        ev.EvalStr("DEPTH_1") : ev.EvalStr("0") : strUndo = TextBox2.Text : AddListOut() : TextBox2.Clear() : AddListOut()
        AddListIn() : TextBox1.Clear() : TextBox2.Focus() : TextBox1.Focus()
    End Sub
    Private Sub NewNToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewNToolStripMenuItem.MouseDown, Button10.MouseDown, NewToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim result As Integer = MsgBox("Sure ? ", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "EvalCalc : New")
            ' In a single-line If, all three statements after Then depend on OK, so clearing
            ' loadFile also empties what Load brings back. The Focus call below runs in any case.
            If result = MsgBoxResult.Ok Then loadFile = "" : TextBox2.Clear() : TextBox1.Clear()
            TextBox1.Focus()
        End If
    End Sub
    Public Sub New()
        InitializeComponent()
        ' The field initializer runs before InitializeComponent, so txtB has to be set here once
        ' TextBox1 exists.
        txtB = TextBox1
    End Sub
    Public Function FuncFileLoad(ByVal myFile As String) As String
        Dim s As String = ""
        Try
            ' Reads the file in the system default ANSI encoding. On a read error the message box
            ' is shown and the literal "ERROR" goes through the steps below.
            s = My.Computer.FileSystem.ReadAllText(myFile, System.Text.Encoding.Default)
        Catch
            MsgBox(" Read error! : Function myFileLoad", MsgBoxStyle.Exclamation)
            s = "ERROR"
        End Try
        ' The three replacements turn CRLF, a lone CR and a lone LF all into CRLF, so "a" CRLF "b"
        ' CR "c" becomes "a" CRLF "b" CRLF "c".
        s = s.Replace(vbCrLf, vbLf)         '' ネットワークで渡されたテキストの改行文字を統一一 : vbCrLf, vbLf, vbCr
        s = s.Replace(vbCr, vbLf)
        s = s.Replace(vbLf, vbCrLf)

        ' All CRLF pairs are then removed, so the example above comes back as "abc".
        s = s.Replace(vbCrLf, "")
        Return s
    End Function
    ''' <summary>
    ''' ロードファイル名〜ファイル表示
    ''' </summary>
    Private Sub OpenOToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenOToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim st As String = ""
        ' The dialog opens in mySelectedPath and uses the shared MYFILTER. Cancelling leaves st
        ' empty, so nothing is loaded, but the scroll below still happens.
        OpenFileDialog1.InitialDirectory = Me.mySelectedPath
        OpenFileDialog1.Filter = MYFILTER
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then st = OpenFileDialog1.FileName
        If st <> "" Then
            ' TextBox2 first shows "@" followed by the chosen path, passes through AddListOut, and
            ' only then does myFileLoad run.
            Me.TextBox2.Text = "@" + st : AddListOut() : myFileLoad(st) : End If '' 追加（ファイル名 @ 表示）
        ScrollToCaretT()
    End Sub
    ''' <summary>
    ''' ファイルに追記する
    ''' </summary>
    Private Sub SaveLog(myFile As String)
        Dim p As DateTime, s As String = ""
        p = Now()
        ' Every call appends a header line with the current time in the culture's format, followed
        ' by the whole history, so repeated saves repeat earlier content.
        s += "{***** EvalCalcLOG ***** " & CStr(p) & " *****}" & vbCrLf
        s += Me.history
        Try
            ' The True argument appends to an existing file instead of replacing it; failures only
            ' show a message.
            My.Computer.FileSystem.WriteAllText(myFile, s, True, System.Text.Encoding.Default)
        Catch
            MsgBox(" Write error! : SaveLog", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' ファイルに上書する
    ''' </summary>
    Private Sub myFileSave(myFile As String)
        Try
            ' Overwrites the file with the current TextBox2 text. RUN@VB relies on this to write
            ' vbtmp.vb before starting the batch file.
            My.Computer.FileSystem.WriteAllText(myFile, Me.TextBox2.Text, False, System.Text.Encoding.Default)
        Catch
            MsgBox(" Write error! : myFileSave", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' ファイルに上書きする
    ''' </summary>
    Public Sub myFileSave(ByVal myFile As String, ByVal strS As String)
        Try
            ' Overwrites the file with the given string. Unlike the one-argument form, the
            ' exception message is shown.
            My.Computer.FileSystem.WriteAllText(myFile, strS, False, System.Text.Encoding.Default)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' セーブファイル名を決めて保存する
    ''' </summary>
    Private Sub SaveSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveSToolStripMenuItem.Click, SaveToolStripButton.Click
        Dim st As String = ""
        ' The dialog starts in mySelectedPath with a fixed default name; cancelling leaves st
        ' empty and nothing is written.
        SaveFileDialog1.InitialDirectory = Me.mySelectedPath
        SaveFileDialog1.FileName = "無題"
        SaveFileDialog1.Filter = MYFILTER
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then st = SaveFileDialog1.FileName
        If st <> "" Then
            ' A lone "@" in the input box selects the other save variant.
            If Trim(TextBox1.Text) = "@" Then  '' overwrite First Line of File
                myFileSave(st, True)
            Else
                myFileSave(st, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' 終了
    ''' </summary>
    Private Sub ExitXToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitXToolStripMenuItem.Click, ExitToolStripButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' ヘルプ実行
    ''' </summary>
    Private Sub ReadMeRToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReadMeRToolStripMenuItem.Click, HelpToolStripButton.Click
        Dim specialStr As String = Trim(TextBox1.Text)
        ' The help files are looked up in the current directory. "@" or "#" in the input box skips
        ' the .chm file, and "@" also skips the HTML page. For example, "#" opens the HTML help
        ' whenever it exists.
        If My.Computer.FileSystem.FileExists("EvalCalc.chm") And specialStr <> "@" And specialStr <> "#" Then
            Help.ShowHelp(Me, "EvalCalc.chm")
        ElseIf My.Computer.FileSystem.FileExists("EvalCalcHelp.html") And specialStr <> "@" Then
            ' The file URL is built from sStartUpPath, not from the current directory used by the
            ' existence check above.
            Dim evBrowser As New MyBrowser : evBrowser.OpenNewWindow("file:///" + sStartUpPath + "EvalCalcHelp.html")
        ElseIf My.Computer.FileSystem.FileExists("readme.txt") Then
            ' Used only when neither of the other help files is available, or when "@" rules them
            ' out.
            Dim myHelpChild As frmRef = New frmRef
            myHelpChild.ShowHelpScreen() : myHelpChild.Show() ' '' show ReadMe.txt
        End If
    End Sub
    ''' <summary>
    ''' バージョン表示
    ''' </summary>
    Private Sub AboutAToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AboutAToolStripMenuItem1.Click, AboutToolStripButton.Click
        Dim d As New Dialog1 : d.ShowDialog()
    End Sub
    ''' <summary>
    ''' D
    ''' </summary>
    Private Sub DegDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DegDToolStripMenuItem.Click
        angleMode = 0 : ev.AngleMode = angleMode : DispAngleMode(ev.AngleMode)
    End Sub
    ''' <summary>
    ''' R
    ''' </summary>
    Private Sub RadRToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RadRToolStripMenuItem.Click
        angleMode = 1 : ev.AngleMode = angleMode : DispAngleMode(ev.AngleMode)
    End Sub
    ''' <summary>
    ''' G
    ''' </summary>
    Private Sub GradGToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GradGToolStripMenuItem.Click
        angleMode = 2 : ev.AngleMode = angleMode : DispAngleMode(ev.AngleMode)
    End Sub
    ''' <summary>
    ''' 桁区切り 0, 3, 4
    ''' </summary>
    Private Sub Comma0ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles Comma0ToolStripMenuItem1.Click
        ' Each grouping item stores its number in ev.ansMode and then refreshes all three check
        ' marks.
        ev.ansMode = 0 : DispAnsMode(ev.ansMode)
    End Sub
    Private Sub Comma3ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles Comma3ToolStripMenuItem1.Click
        ev.ansMode = 3 : DispAnsMode(ev.ansMode)
    End Sub
    Private Sub Comma4ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles Comma4ToolStripMenuItem1.Click
        ev.ansMode = 4 : DispAnsMode(ev.ansMode)
    End Sub
    ''' <summary>
    ''' 小数点下桁数指定
    ''' </summary>
    Private Sub ScaleSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ScaleSToolStripMenuItem.Click
        Dim input As String = ""
        Dim xx As Double
        Dim message As String = ""
        message = "Scale = " & ev.divScale & Space(3) & "( 0 ≦ Scale ≦ " & ev.maxScale & " )"
        ' The current divScale is the default answer, and the prompt shows the allowed range up to
        ' ev.maxScale.
        input = InputBox(message, "EvalCalc : Scale", ev.divScale)
        ' InputBox returns an empty string both for Esc and for a cleared field, so either leaves
        ' the scale unchanged.
        If input = "" Then Exit Sub '' Escキー　又は 文字列0
        ' Val reads only a leading number, so "abc" gives 0 and "12x" gives 12.
        xx = Val(input)
        ' The value is clamped to 0..maxScale. For example, "-5" becomes 0, and anything above
        ' maxScale becomes maxScale.
        If xx < 0 Then xx = 0
        If xx > ev.maxScale Then xx = ev.maxScale
        ev.divScale = xx
    End Sub
    ''' <summary>
    ''' 消費税・五公五民の "五民"・歩掛率
    ''' </summary>
    Private Sub TaxTToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TaxTToolStripMenuItem1.Click
        Dim input As String = ""
        ' The current tax value is offered as the default answer; an empty reply keeps it.
        input = InputBox("Tax = " & ev.tax, "EvalCalc : Tax", ev.tax)
        If input = "" Then Exit Sub '' Escキー　又は 文字列0
        ' No range check is made; Val turns non-numeric input into 0, which is then stored.
        ev.tax = Val(input)
    End Sub
End Class
