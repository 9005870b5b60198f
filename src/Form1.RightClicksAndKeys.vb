' Routes the main form's right clicks, file opening and keyboard shortcuts between its two text
' boxes. TextBox1 holds a short command word that several handlers trim and compare to pick a
' branch, while TextBox2 holds the working text that is loaded, run as a script, searched, solved
' as number-place grids or edited by shortcuts. Before most replacements of TextBox2 its old text
' is kept in strUndo and AddListOut is called both before and after the change; a right click on
' Recall later hands strUndo and TextBox2's text to ev.Swap. txtB follows whichever box last got
' focus.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "テキストボックス aのファイル Open処理 32bit"

    ''' <summary>
    ''' Writes the path into TextBox2 as an '@' line before looking at the file, so the previous
    ''' text moves to strUndo even when the file is then only viewed, played or skipped. sw chooses
    ''' between the encoding prompt and the plain confirm prompt.
    ''' </summary>
    Private Sub LoadTextBox2(ByVal strFileName As String, ByVal sw As Boolean)

        Dim iAns As Integer
        Dim str2, str3 As String
        ' LCase below makes the match case-insensitive, e.g. "Foo.JAVA" gives ".JAVA" and is
        ' compared as ".java"; a name without an extension matches none of the lists and reaches
        ' Case Else.
        Dim sExt As String = Path.GetExtension(strFileName)
        strUndo = TextBox2.Text
        AddListOut()
        TextBox2.Text = "@" + strFileName + Space(1) + vbCrLf
        AddListOut()

		Select Case True

			' This branch exits only for .java and .html. Other extensions fall through to the
			' type switch below. A failed start shows its message, disposes the process and exits.
			Case LCase(Trim(TextBox1.Text)) = "applet", Trim(TextBox1.Text) = "\@", Trim(TextBox1.Text) = "\\"

				Select Case LCase(sExt)
					Case ".java", ".html"

						Dim p As New System.Diagnostics.Process()
						With p.StartInfo
							.FileName = "appletviewer"
							' The quotes keep a path that contains spaces as one argument.
							.Arguments = """" & strFileName & """"
							.WindowStyle = ProcessWindowStyle.Hidden
						End With
						Try
							p.Start()
						Catch ex As Exception
							MsgBox(ex.Message, MsgBoxStyle.Exclamation)
							p.Dispose()
						End Try

						Exit Sub

				End Select

		End Select

		' Only the first matching Case runs, so .gif and .ico are handled by the MyBrowser branch.
		Select Case LCase(sExt)

			' Images open in a Graph viewer and return at once; TextBox2 keeps only the '@' line.
			Case ".bmp", ".jpg", ".png", ".jpeg", ".jpg-large", ".jpg-thumb"

				Dim GViewer1 As New Graph
				GViewer1.GViewer(strFileName)
				Exit Sub

			Case ".wav"

				Try
					' Background play returns without waiting; a missing or unplayable file raises
					' and lands in the Catch.
					My.Computer.Audio.Play(strFileName, AudioPlayMode.Background) 'バックグラウンドで再生
				Catch ex As Exception
					MsgBox(ex.Message, MsgBoxStyle.Exclamation)
				End Try

			Case ".gif", ".ico"

				Dim myB As New MyBrowser
				myB.OpenFile(strFileName)

			' Executables, shortcuts and archives are not read; TextBox2 is left showing the '@'
			' line.
			Case ".exe", ".com", ".lnk", ".dib", ".gif", ".tif", ".ico", ".lzh", ".zip", ".cab"

				Exit Sub

			Case Else

				' Yes loads with the extra True argument, No uses the one-argument call, and any
				' other button loads nothing.
				If sw Then

					str2 = "Encode in UTF-8 ? " + vbCrLf + strFileName
					iAns = MsgBox(str2, MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "EvalCalc : Open")

					If iAns = vbYes Then 'UTF-8

						myFileLoad(strFileName, True)

					ElseIf iAns = vbNo Then 'Default

						myFileLoad(strFileName)

					End If

				Else

					' Only OK loads; Cancel leaves the '@' line in TextBox2.
					str3 = "Sure ? " + vbCrLf + strFileName
					iAns = MsgBox(str3, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "EvalCalc : Open")

					If iAns = vbOK Then
						myFileLoad(strFileName)
					End If

				End If

		End Select

    End Sub

    ''' <summary>
    ''' Defaults sw to False, so callers get the confirm prompt rather than the encoding prompt.
    ''' </summary>
    Private Sub LoadTextBox2(ByVal strFileName As String)
        LoadTextBox2(strFileName, False)
    End Sub

#End Region

	Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.Enter
		txtB = TextBox1
	End Sub

	Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox2.Enter
		txtB = TextBox2
	End Sub

	''' <summary>
	''' Only the right button saves; Cancel in the dialog leaves strFileName empty, so SaveLog is
	''' not called.
	''' </summary>
	Private Sub Button3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown, LogToolStripButton.MouseDown
		If e.Button = Windows.Forms.MouseButtons.Right Then

			Dim strFileName As String = ""

			SaveFileDialog1.FileName = "EvalCalcLog.txt"
			SaveFileDialog1.Filter = "txtファイル(*.txt)|*.txt"
			If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
				strFileName = SaveFileDialog1.FileName
			End If

			If strFileName <> "" Then
				SaveLog(strFileName)
			End If

		End If
	End Sub

	''' <summary>
	''' Keeps the current selection and only brings it into view, unlike ScrollToCaretT, which first
	''' moves the caret to the top.
	''' </summary>
	Private Sub ScrollToCaretC()
		TextBox2.Focus()
		TextBox2.ScrollToCaret()
	End Sub

#Region "TopMenu"
	Public Sub ScrollToCaretT()
		TextBox2.Select(0, 0)
		TextBox2.Focus()
		TextBox2.ScrollToCaret()
	End Sub
#End Region

#Region "Find"

	''' <summary>
	''' Searches TextBox2 forward from just after the current selection, ignoring case by
	''' upper-casing both strings. A non-empty TextBox1 becomes the new strFind; an empty one reuses
	''' the last strFind, and only when both are empty does focus go back to TextBox1.
	''' </summary>
	Private Sub ScrollToCaretF()

		Dim intPos As Integer = 1
		Dim intLen As Integer = Len(TextBox1.Text)

		TextBox2.Focus()
		' The +1 turns the 0-based selection end into InStr's 1-based start: a selection at 10 of
		' length 3 gives 14, the character right after it, so repeated finds step past the current
		' match.
		intPos = TextBox2.SelectionStart + TextBox2.SelectionLength + 1

		If intLen = 0 Then
			intLen = Len(strFind)
			If intLen = 0 Then
				MsgBox("入力ボックスに検索文字列がありません. ", MsgBoxStyle.Exclamation)
				TextBox1.Focus()
				Exit Sub
			End If
		Else
			strFind = TextBox1.Text
		End If

		'The syntax of the Instr Function is:
		' [Start ],
		' MyString,
		' SubString,
		' [compare]

		intPos = InStr(intPos, UCase(TextBox2.Text), UCase(strFind))
		' There is no wrap-around: after the last match the message appears and the selection
		' stays where it was.
		If intPos = 0 Then
			MsgBox("検索文字列が見つかりませんでした. ", MsgBoxStyle.Information) 'EndOfDocumentReachedMessage
			Exit Sub
		End If

		' InStr is 1-based and Select is 0-based, so a match at position 14 is selected from index
		' 13.
		TextBox2.Select(intPos - 1, intLen)
		TextBox2.ScrollToCaret()

	End Sub

	Private Sub TopTToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopTToolStripMenuItem.Click, TopToolStripButton.Click
		ScrollToCaretT()
	End Sub

	Private Sub FindFToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindToolStripButton.Click, FindFToolStripMenuItem1.Click
		ScrollToCaretF()
	End Sub

	Private Sub BottonBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BottonBToolStripMenuItem.Click, BottomToolStripButton.Click
		ScrollToCaretB()
	End Sub

#End Region

	Private Sub Button8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseDown, RunToolStripButton.MouseDown, RunRToolStripMenuItem.MouseDown

		If e.Button = Windows.Forms.MouseButtons.Right Then
			btnRunShift()
		End If

	End Sub

	''' <summary>
	''' Saves TextBox2's text to a file whose name depends on the command word in TextBox1 and
	''' starts it. Empty text, or text whose first character is '&gt;', is never run. "WSF"/"@@" and
	''' any unlisted word share the Try block at the end; the other branches return on their own.
	''' </summary>
	Private Sub btnRunShift()

		Dim p As New System.Diagnostics.Process
		Dim strFileName As String = ""

		If TextBox2.Text = "" Or _Left(TextBox2.Text, 1) = ">" Then
			Exit Sub
		End If

		loadFile = TextBox2.Text

		Select Case True

			' The relative name qbtmp.bas is written and run from the current directory.
			Case UCase(Trim(TextBox1.Text)) = "QB", Trim(TextBox1.Text) = "@"

				myFileSave("qbtmp.bas")
				Try
					System.Diagnostics.Process.Start("qbasic.exe ", "/run qbtmp.bas")
				Catch
					MsgBox("Shell Error!", MsgBoxStyle.Exclamation)
				End Try
				Exit Sub


			Case UCase(Trim(TextBox1.Text)) = "HTML", Trim(TextBox1.Text) = "#", UCase(Trim(TextBox1.Text)) = "HTML@", Trim(TextBox1.Text) = "#@"

				' Falls back to the startup folder and adds a trailing backslash, so "C:\Tmp"
				' becomes "C:\Tmp\htmltmp.html".
				Dim tmpPath As String = myHtmlTmpPath

				If tmpPath = "" Then
					tmpPath = Application.StartupPath
				End If
				If Not tmpPath.EndsWith("\") Then
					tmpPath += "\"
				End If

				strFileName = tmpPath & "htmltmp.html"
				myFileSave(strFileName)
				Dim MyBrowse As New MyBrowser

				' The "HTML@" and "#@" forms also show the browser's status strip.
				If Trim(TextBox1.Text).EndsWith("@") Then
					MyBrowse.StatusStrip1.Visible = True
				End If

				MyBrowse.OpenNewWindow(strFileName, 640, 480)
				Exit Sub


			Case UCase(Trim(TextBox1.Text)) = "WSF", Trim(TextBox1.Text) = "@@"

				strFileName = "wsftmp.wsf"


			Case Trim(TextBox1.Text) = "\"

				ev.vbExec(loadFile, "")
				Exit Sub


			Case Else

				strFileName = "vbstmp.vbs"

		End Select


		' FileName is set before saving, so a failure in myFileSave skips Start and both failures
		' share the one message; the selection is cleared either way.
		Try
			p.StartInfo.FileName = strFileName
			myFileSave(strFileName)
			p.Start()
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation)
		End Try
		TextBox2.SelectionLength = 0

	End Sub

	Private Sub Button5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseDown, RecallToolStripButton.MouseDown
		If e.Button = Windows.Forms.MouseButtons.Right Then

			' The caret then goes to the top of the swapped-in text.
			ev.Swap(TextBox2.Text, strUndo)
			TextBox2.Select(0, 0)

		End If
	End Sub

	Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown, EnterToolStripButton.MouseDown

		' Right click on Enter: "TEST"/"@" shows the bottom edge of TextBox1, "IG" widens digits
		' then solves, "LINE"/"!" shows the line count, anything else solves the grid.
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Select Case True
				Case UCase(Trim(TextBox1.Text)) = "TEST", Trim(TextBox1.Text) = "@"

					MsgBox("{" & (TextBox1.Location.Y + TextBox1.Height) & "}")

				Case UCase(Trim(TextBox1.Text)) = "IG"

					Dim i As Integer
					' Each digit followed by a space becomes one full-width digit, then any double
					' space becomes one full-width space, e.g. "1 2 " turns into two full-width
					' digits with no spaces.
					For i = 0 To 9
						TextBox2.Text = TextBox2.Text.Replace(i & Space(1), StrConv(i, VbStrConv.Wide))
					Next
					TextBox2.Text = TextBox2.Text.Replace(Space(2), StrConv(Space(1), VbStrConv.Wide))
					CalcNPlace()

				Case UCase(Trim(TextBox1.Text)) = "LINE", Trim(TextBox1.Text) = "!"

					MsgBox(TextBox2.Lines.Length, MsgBoxStyle.Information)

				Case Else

					CalcNPlace()

			End Select
			TextBox2.Select(0, 0)
		End If
	End Sub

#Region "ナンバープレース"

	''' <summary>
	''' Solves one grid and reads n after NumPlace as its outcome: -1 and 0 only show a message, 1
	''' replaces TextBox2 with the solution and appends input and result to history, and any count
	''' above 1 only warns.
	''' </summary>
	Private Sub CalcNPlace1()
		Dim n As Integer
		Dim sudoku As New clsSudoku
		Dim buff As String = ""
		Dim str2 As String = sudoku.ExtractNum(TextBox2.Text)
		buff = sudoku.NumPlace(str2, n)
		Select Case n
			Case -1
				MsgBox("データに誤りがあります. ", MsgBoxStyle.Exclamation)
			Case 0
				MsgBox("解が矛盾", MsgBoxStyle.Exclamation)
			Case 1
				history += TextBox2.Text & vbCrLf & buff
				strUndo = TextBox2.Text
				AddListOut()
				TextBox2.Text = buff
				AddListOut()
			Case Is > 1
				MsgBox("解が不確定", MsgBoxStyle.Exclamation)
		End Select
		TextBox2.Select(0, 0)
		ScrollToCaretB()
	End Sub

	''' <summary>
	''' Joins every line of TextBox2 except those starting with "//", "'" or "$", keeps what
	''' ExtractNum returns, and solves it in blocks of 81 characters. For 162 characters two grids
	''' are solved in turn; for 100 only the count error is written. Each grid's result and note are
	''' appended to buff, which replaces TextBox2 with undo kept.
	''' </summary>
	Private Sub CalcNPlace()
		Dim i, n, n_len As Integer

		Dim sudoku As New clsSudoku
		Dim buff As String = ""
		Dim strF As String = ""
		Dim strT As String = ""

		For i = 0 To TextBox2.Lines.Length - 1
			strT = TextBox2.Lines(i)
			If strT.StartsWith("//") Then Continue For
			If strT.StartsWith("'") Then Continue For
			If strT.StartsWith("$") Then Continue For
			strF &= strT
		Next
		strF = sudoku.ExtractNum(strF)
		n_len = Len(strF)

		' Setting n_len to 0 makes the loop below run zero times, so only the error line is shown.
		If n_len Mod 81 <> 0 Or n_len = 0 Then
			buff &= " データの数が合いません。" & vbCrLf
			n_len = 0
		End If

		For i = 1 To n_len \ 81
			strT = _Left(strF, 81)
			' Mid is 1-based, so position 82 is the first character after the block just taken.
			strF = Mid(strF, 82)
			strT = sudoku.NumPlace(strT, n)
			buff &= strT
			Select Case n
				Case -2
				Case -1
					buff &= " データの数が 16 個未満です。" & vbCrLf
				Case 0
					buff &= " データが矛盾しています。" & vbCrLf
				Case 1
				' This Case must stay above Is > 1, which it also satisfies; it first cuts buff to
				' 2145 characters before adding the note.
				Case Is > 10
					buff = _Left(buff, 2145)
					buff &= " 解が確定しません。: " & CStr(n) & vbCrLf
				Case Is > 1
					buff &= " 解が確定しません。: " & CStr(n) & vbCrLf
			End Select
		Next
		history += buff
		strUndo = TextBox2.Text
		AddListOut()
		TextBox2.Text = buff
		AddListOut()
		TextBox2.Select(0, 0)
		ScrollToCaretB()
	End Sub
#End Region

	Private Sub WolframAlphaWToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WolframAlphaWToolStripMenuItem.Click
		TextBox1.Focus()
		' The prefix goes in front of whatever is already typed, and the caret is put at the end.
		TextBox1.Text = "Wolfram@ " & TextBox1.Text
		TextBox1.Select(Len(TextBox1.Text), 0)

		' Moving focus to TextBox2 and back raises TextBox1.Enter again, so txtB ends on TextBox1.
		TextBox2.Focus()
		TextBox1.Focus()
	End Sub

	Private Sub KeisαnRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeisαnRToolStripMenuItem.Click
		Dim MyBrowse As New MyBrowser
		MyBrowse.Keisαn()
	End Sub

	Private Sub PaintPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaintPToolStripMenuItem.Click
		System.Diagnostics.Process.Start("MSPaint.exe")
	End Sub

	''' <summary>
	''' "@" opens an empty viewer directly; otherwise "GViewer" is written into the cleared TextBox1
	''' and a line break is sent as keystrokes, so the word is handled as if typed and entered.
	''' </summary>
	Private Sub GViewerGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GViewerGToolStripMenuItem.Click, GViewerToolStripButton.Click

		If Trim(TextBox1.Text) = "@" Then
			Dim GViewer1 As New Graph
			GViewer1.GViewer("")
		Else

			TextBox1.Clear()
			TextBox1.Focus()
			SetStrings("GViewer", 0)

			My.Computer.Keyboard.SendKeys(vbCrLf, True)

		End If

	End Sub

	Private Sub GViewerToolStripButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GViewerToolStripButton.MouseDown
		' The right click opens the empty viewer whatever TextBox1 holds.
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Dim GViewer1 As New Graph
			GViewer1.GViewer("")
		End If
	End Sub

	Private Sub NPlaceToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NPlaceToolStripButton.Click

		' Same digit widening as the right-click "IG" path, after which the grid is always solved.
		If UCase(Trim(TextBox1.Text)) = "IG" Then
			Dim i As Integer
			For i = 0 To 9
				TextBox2.Text = TextBox2.Text.Replace(i & Space(1), StrConv(i, VbStrConv.Wide))
			Next
			TextBox2.Text = TextBox2.Text.Replace(Space(2), StrConv(Space(1), VbStrConv.Wide))
		End If

		CalcNPlace()

	End Sub

	''' <summary>
	''' Select Case True takes the first true case, so each Ctrl combination runs one edit. In the
	''' inserts, the second argument to SetStrings equals the number of characters after the point
	''' between the brackets: 1 for "()", 0 for plain text.
	''' </summary>
	Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown

		Select Case True

			Case e.Control And e.KeyCode = Keys.NumPad4

				SetStrings(Space(4), 0)

			Case e.Control And e.KeyCode = Keys.NumPad8

				SetStrings(vbTab, 0)

			Case e.Control And e.KeyCode = Keys.Oemtilde

				SetStrings("()", 1)

			Case e.Control And e.KeyCode = Keys.Subtract

				SetStrings("=", 0)

			Case e.Control And e.KeyCode = Keys.Add

				SetStrings("()", 1)
				If e.Shift Then
					SetStrings("{}", 1)
				End If

			Case e.Control And e.KeyCode = Keys.Decimal

				SetStrings(",", 0)

			Case e.Control And e.KeyCode = Keys.Divide

				SetStrings("√()", 1)

			Case e.Control And e.KeyCode = Keys.Multiply

				Dim strBuff As String = TextBox1.Text
				strBuff = strBuff.Replace("×", "*")
				strBuff = strBuff.Replace("÷", "/")
				TextBox1.Text = strBuff
				' Assigning Text puts the caret at the start, so each rewrite here moves it back
				' to the end.
				TextBox1.SelectionStart = TextBox1.Text.Length

			Case e.Control And e.KeyCode = Keys.OemSemicolon

				TextBox1.Text = TextBox1.Text.Replace("=", ":")
				TextBox1.SelectionStart = TextBox1.Text.Length

			Case e.Control And e.KeyCode = Keys.Oemcomma

				' Escaped commas are parked as "\." while plain commas become spaces, then
				' restored: "f(a,b\,c)" becomes "f(a b,c)".
				Dim strBuff As String = TextBox1.Text
				strBuff = strBuff.Replace("\,", "\.")
				strBuff = strBuff.Replace(",", " ")
				strBuff = strBuff.Replace("\.", ",")
				TextBox1.Text = strBuff
				TextBox1.SelectionStart = TextBox1.Text.Length

			Case e.Control And e.KeyCode = Keys.OemOpenBrackets

				' Square brackets become round ones while escaped ones stay square, by parking
				' them as "\{" and "\}": "g[x]\[1\]" becomes "g(x)[1]".
				Dim strBuff As String = TextBox1.Text
				strBuff = strBuff.Replace("::", "=")
				strBuff = strBuff.Replace("=:", ":")

				strBuff = strBuff.Replace("\[", "\{")
				strBuff = strBuff.Replace("\]", "\}")

				strBuff = strBuff.Replace("[", "(")
				strBuff = strBuff.Replace("]", ")")

				strBuff = strBuff.Replace("\{", "[")
				strBuff = strBuff.Replace("\}", "]")

				TextBox1.Text = strBuff
				TextBox1.SelectionStart = TextBox1.Text.Length

			Case e.Control And e.KeyCode = Keys.OemCloseBrackets

				TextBox1.Text = ZenToHan(TextBox1.Text)
				TextBox1.SelectionStart = TextBox1.Text.Length

			Case e.Control And e.KeyCode = Keys.OemPeriod

				' Empties TextBox2, keeping undo, and starts a ">>> " prompt line there, which the
				' Enter case of TextBox2_KeyDown later evaluates.
				strUndo = TextBox2.Text
				AddListOut()
				TextBox2.Clear()
				AddListOut()
				TextBox2.Focus()
				TextBox2.AppendText(">>> ")

			' Up and Down jump to the start and end of the input line.
			Case e.KeyCode = Keys.Up

				TextBox1.Select(0, 0)

			Case e.KeyCode = Keys.Down

				TextBox1.Select(Len(TextBox1.Text), 0)

			Case Else

		End Select

	End Sub

	''' <summary>
	''' Shortcuts for the working text; order matters, because Shift+Enter and Ctrl+Alt+Enter are
	''' tested before the plain Enter case, which then takes every other Enter, Ctrl+Enter included.
	''' </summary>
	Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox2.KeyDown

		Select Case True

			Case e.Control And e.KeyCode = Keys.NumPad4

				SetStrings(Space(4), 0)

			Case e.Control And e.KeyCode = Keys.NumPad8

				SetStrings(vbTab, 0)

			Case e.Control And e.KeyCode = Keys.Oemtilde

				SetStrings("()", 1)

			Case e.Control And e.KeyCode = Keys.Subtract

				SetStrings("=", 0)

			Case e.Control And e.KeyCode = Keys.OemBackslash

				strUndo = TextBox2.Text
				AddListOut()
				TextBox2.Clear()
				AddListOut()
				TextBox2.Focus()
				TextBox2.AppendText(">>> ")

			Case e.Control And e.KeyCode = Keys.Add

				SetStrings("()", 1)
				If e.Shift Then
					SetStrings("{}", 1)
				End If

			Case e.Control And e.KeyCode = Keys.Decimal

				SetStrings(",", 0)

			Case e.Control And e.KeyCode = Keys.Divide

				SetStrings("√()", 1)

			Case e.Control And e.KeyCode = Keys.Multiply

				' 11 is the number of characters after the point between the two tags, counting
				' the line break.
				SetStrings("<script></script>" & vbCrLf, 11)

			Case e.Control And e.KeyCode = Keys.OemPeriod

				strUndo = TextBox2.Text
				AddListOut()
				TextBox2.Text = addBOL(">")
				AddListOut()
				TextBox2.Select(0, 0)

			Case e.Control And e.KeyCode = Keys.D3

				Dim strT As String
				Dim intStep, intOpen, intClose As Integer
				Dim strInput As String

				strUndo = TextBox2.Text
				AddListOut()
				strInput = Trim(TextBox1.Text)
				strT = "#"
				intStep = 1
				' Input "@2{//}" gives intStep = 2 and strT = "//". Val reads only the leading
				' number. Braces count only when both are present and in order; otherwise intStep
				' stays 1 and strT stays "#".
				If Strings.Left(strInput, 1) = "@" Then
					intStep = CInt(Int(Val(Mid(strInput, 2))))
					intOpen = InStr(strInput, "{")
					intClose = InStr(strInput, "}")
					If intOpen * intClose <> 0 And intOpen < intClose Then
						strT = Mid(strInput, intOpen + 1, intClose - intOpen - 1)
					End If
				End If
				TextBox2.Text = addBOL(intStep, strT)
				AddListOut()
				TextBox2.Select(0, 0)

			Case e.Control And e.KeyCode = Keys.A

				TextBox2.SelectAll()
				TextBox2.Focus()

			Case e.Control And e.KeyCode = Keys.OemOpenBrackets

				' Applies the same bracket rewrite as TextBox1's Ctrl+[ but only to the selection;
				' with nothing selected the key does nothing.
				If TextBox2.SelectionLength <> 0 Then
					Dim strBuff As String = GetStrings()
					strBuff = strBuff.Replace("::", "=")
					strBuff = strBuff.Replace("=:", ":")

					strBuff = strBuff.Replace("\[", "\{")
					strBuff = strBuff.Replace("\]", "\}")

					strBuff = strBuff.Replace("[", "(")
					strBuff = strBuff.Replace("]", ")")

					strBuff = strBuff.Replace("\{", "[")
					strBuff = strBuff.Replace("\}", "]")
					SetStrings(strBuff, 0)
				End If

			Case e.Control And e.Alt And e.KeyCode = Keys.D

				If TextBox2.Text = "" Then Exit Sub

				Dim str As String = ""
				Dim P2 As Integer
				' rowPos's value minus one is used as a 0-based index into Lines, and P2, read
				' after the call, puts the caret before the copy of that line is inserted.
				Dim i As Integer = rowPos(P2) - 1
				str = TextBox2.Lines(i)
				TextBox2.SelectionStart = P2 - 1
				SetStrings(vbCrLf & str, 0)

			Case e.Shift And e.KeyCode = Keys.Enter

				If TextBox2.Text = "" Then Exit Sub

				' Starts a new line with what getSpcAndTab returns for the current line, then
				' sends a Backspace keystroke.
				Dim i As Integer = rowPos() - 1
				Dim str1 As String = TextBox2.Lines(i)
				str1 = getSpcAndTab(str1)
				SetStrings(vbCrLf & str1, 0)
				My.Computer.Keyboard.SendKeys("{BS}", True)

			Case e.Control And e.Alt And e.KeyCode = Keys.P

				Dim str1 As String = "<script type='text/javascript' src='http://scripts.example/js/genperm.js'></script>"
				SetStrings(str1, 0)

			Case e.Control And e.Alt And e.KeyCode = Keys.H

				Dim str1 As String = "<html>" & vbCrLf & _
				"<head>" & vbCrLf & _
				"<title></title>" & vbCrLf & _
				"<script type='text/javascript'></script>" & vbCrLf & _
				"</head>" & vbCrLf & _
				"<body>" & vbCrLf & _
				"<script type='text/javascript'></script>" & vbCrLf & _
				"</body>" & vbCrLf & _
				"</html>" & vbCrLf
				SetStrings(str1, 0)

			Case e.Control And e.Alt And e.KeyCode = Keys.Enter
				Dim str1 As String = ev.StrDup2(vbCrLf, 10)
				SetStrings(str1, 0)

			Case e.KeyCode = Keys.Enter

				If TextBox2.Text = "" Then Exit Sub

				' Only a last line whose trimmed text begins with ">>>" is evaluated; other Enters
				' edit normally.
				If Strings.Left(Trim(TextBox2.Lines(TextBox2.Lines.Length - 1)), 3) <> ">>>" Then Exit Sub
				My.Computer.Keyboard.SendKeys("{BS}", True)
				evCalcA()

			Case e.Control And e.KeyCode = Keys.Down

				If TextBox2.Text = "" Then Exit Sub

				Dim total As Integer = TextBox2.Lines.Length
				' When rowPos equals the line count, a line break is appended so the caret can
				' move below the last line.
				If total = rowPos() Then
					TextBox2.AppendText(vbCrLf)
				End If

			Case Else

		End Select

	End Sub

End Class
