''' <summary>
''' Drives Form1's editor buttons and keys through the Ui helpers. Ui.Click and Ui.RightClick press
''' a control, Ui.Key sends a key combination to a box, and Ui.Answer supplies replies to dialogs.
''' TextBox1 is the input line and TextBox2 the editor that collects results. After each action the
''' tests check the text, caret, clipboard, strFind and strUndo. Compute is the shared step of
''' typing an input and pressing Button1 to evaluate it.
''' </summary>
Public Class Form1EditorTests

    Private Shared Sub Compute(ByVal f As Form1, ByVal s As String)
        f.TextBox1.Text = s
        Ui.Click(f.Button1)
    End Sub

    <Fact>
    Public Sub AtAndLogToggleAppendModeAndLogShowsHistory()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox1.Text = "@"
                   ' "@" entered with Button3 switches on append mode and empties the input.
                   Ui.Click(f.Button3)
                   Assert.Equal("", f.TextBox1.Text)
                   Compute(f, "1+1")
                   Compute(f, "2+2")
                   Assert.Equal(">1+1" & vbCrLf & "2" & vbCrLf & ">2+2" & vbCrLf & "4" & vbCrLf, f.TextBox2.Text)
                   f.TextBox2.Text = "other"
                   Ui.Click(f.LogToolStripButton)
                   ' The log keeps the history even after the editor text was overwritten.
                   Assert.EndsWith(">1+1" & vbCrLf & "2" & vbCrLf & ">2+2" & vbCrLf & "4" & vbCrLf, f.TextBox2.Text)
                   ' right-click Log appends the log to the file picked
                   Dim p As String = Path.Combine(Ui.Dir, "log.txt")
                   ' "Save" is the file dialog's button, and p is the file name it returns.
                   Ui.Answer("Save", p)
                   Ui.RightClick(f.Button3)
                   Dim s As String = File.ReadAllText(p)
                   Assert.StartsWith("{***** EvalCalcLOG ***** ", s)
                   Assert.EndsWith(">2+2" & vbCrLf & "4" & vbCrLf, s)
               End Sub)
    End Sub

    <Fact>
    Public Sub RecallBringsBackALineAndRightClickSwapsWithUndo()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Compute(f, "5*5")
                   f.TextBox2.Select(0, 0)
                   ' With the caret at the top of the editor, Button5 brings the evaluated input
                   ' back into TextBox1.
                   Ui.Click(f.Button5)
                   Assert.Equal("5*5", f.TextBox1.Text)
                   ' a word picked in the editor goes into the input at the caret
                   f.TextBox1.Text = "1+"
                   f.TextBox1.Select(2, 0)
                   f.TextBox2.Text = "x 25 y"
                   f.TextBox2.Select(2, 2)
                   Ui.Click(f.RecallToolStripButton)
                   ' Only the selected "25" is inserted, at TextBox1's caret after "1+".
                   Assert.Equal("1+25", f.TextBox1.Text)
                   f.strUndo = "old"
                   Ui.RightClick(f.Button5)
                   ' Right-clicking Button5 swaps the editor text and strUndo.
                   Assert.Equal("old", f.TextBox2.Text)
                   Assert.Equal("x 25 y", f.strUndo)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewClsLoadAndHintsButtons()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Compute(f, "7")
                   f.TextBox1.Text = "abc"
                   Ui.Click(f.Button10)
                   ' Button10 empties both boxes and also resets ANS to 0.
                   Assert.Equal("", f.TextBox1.Text & f.TextBox2.Text)
                   Assert.Equal("0", f.ev.EvalStr("ANS"))
                   f.TextBox1.Text = "abc"
                   Ui.Click(f.Button2)
                   Assert.Equal("", f.TextBox1.Text)
                   f.TextBox2.Text = ">3*3"
                   Ui.Click(f.Button8)
                   f.TextBox2.Text = ""
                   Ui.Click(f.Button6)
                   ' Button8 stored the editor text, and Button6 restores it into the emptied
                   ' editor.
                   Assert.Equal(">3*3", f.TextBox2.Text)
                   Ui.Click(f.Button7)
                   ' Button7 fills the editor with the hints text.
                   Assert.Equal(f.hints, f.TextBox2.Text)
                   Assert.Contains("PRMS(12)", f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyButtonCopiesTheSelectionOrPastes()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = "hello"
                   f.txtB = f.TextBox2
                   f.TextBox2.Select(0, 5)
                   Ui.Click(f.Button9)
                   Assert.Equal("hello", Clipboard.GetText())
                   ' The caret moves to the end of the copied selection, so the right-click paste
                   ' below lands after "hello".
                   Assert.Equal(5, f.TextBox2.SelectionStart)
                   Ui.RightClick(f.CopyToolStripButton)
                   Assert.Equal("hellohello", f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CutCopyPasteAndRightClickCut()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = "abcdef"
                   f.txtB = f.TextBox2
                   f.TextBox2.Select(1, 2)
                   Ui.Click(f.CopyToolStripButton)
                   Assert.Equal("bc", Clipboard.GetText())
                   ' Copy also keeps the copied text as the find string.
                   Assert.Equal("bc", f.strFind)
                   f.TextBox2.Select(0, 1)
                   Ui.Click(f.CutToolStripButton)
                   Assert.Equal("bcdef", f.TextBox2.Text)
                   Assert.Equal("a", Clipboard.GetText())
                   f.TextBox2.Select(5, 0)
                   Ui.Click(f.PasteToolStripButton)
                   Assert.Equal("bcdefa", f.TextBox2.Text)
                   Ui.RightClick(f.CutToolStripButton)
                   ' Right-clicking Cut empties the clipboard.
                   Assert.False(Clipboard.ContainsText())
                   ' an empty clipboard pastes nothing: Paste, right-click Copy, the keyboard window's Paste
                   Ui.Click(f.PasteToolStripButton)
                   Ui.RightClick(f.CopyToolStripButton)
                   Dim kb As New ScrKeyBoard With {.Owner = f}
                   kb.Show()
                   Ui.Click(kb.PasteToolStripButton)
                   Assert.Equal("bcdefa", f.TextBox2.Text)
                   ' a selection over a line break: Copy takes just it, an insert item replaces just it
                   f.TextBox2.Text = "ab" & vbCrLf & "cd" & vbCrLf & "ef"
                   ' Six characters cover "ab", CrLf and "cd".
                   f.TextBox2.Select(0, 6)
                   f.CopyCToolStripMenuItem.PerformClick()
                   Assert.Equal("ab" & vbCrLf & "cd", f.strFind)
                   f.TextBox2.Select(0, 6)
                   f.ReplaceToolStripMenuItem.PerformClick()
                   Assert.Equal("Replace({},{})" & vbCrLf & "ef", f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindGoToLineTopBottomAndTopMost()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = "abc FOO" & vbCrLf & "bb" & vbCrLf & "foo"
                   f.TextBox2.Select(0, 0)
                   f.TextBox1.Text = "foo"
                   Ui.Click(f.FindToolStripButton)
                   Assert.Equal("", String.Join(";", Ui.Seen))
                   ' The search ignores case: "foo" first finds "FOO" at index 4, and no message
                   ' is shown.
                   Assert.Equal(4, f.TextBox2.SelectionStart)
                   Assert.Equal(3, f.TextBox2.SelectionLength)
                   f.TextBox1.Text = ""
                   f.FindFToolStripMenuItem1.PerformClick()
                   ' An empty input repeats the last search, which finds "foo" at 13: seven
                   ' characters, CrLf, "bb", CrLf.
                   Assert.Equal(13, f.TextBox2.SelectionStart)
                   f.TextBox1.Text = "2"
                   Ui.RightClick(f.FindToolStripButton)
                   Assert.Equal(9, f.TextBox2.SelectionStart)
                   Ui.Click(f.BottomToolStripButton)
                   Assert.Equal(f.TextBox2.TextLength, f.TextBox2.SelectionStart)
                   Ui.Click(f.TopToolStripButton)
                   Assert.Equal(0, f.TextBox2.SelectionStart)
                   Ui.RightClick(f.TopToolStripButton)
                   ' Right-clicking Top keeps the window on top.
                   Assert.True(f.TopMost)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrevNextStepThroughOutputsAndInputs()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Compute(f, "1")
                   Compute(f, "2")
                   Ui.Click(f.PrevToolStripButton)
                   ' Prev rolls the editor back one evaluation, to the text after "1" only.
                   Assert.Equal(">1" & vbCrLf & "1" & vbCrLf, f.TextBox2.Text)
                   f.PrevPToolStripMenuItem.PerformClick()
                   ' A second Prev reaches the empty state before any evaluation.
                   Assert.Equal("", f.TextBox2.Text)
                   Ui.Click(f.NextToolStripButton)
                   Assert.Equal(">1" & vbCrLf & "1" & vbCrLf, f.TextBox2.Text)
                   f.PrevInToolStripMenuItem.PerformClick()
                   ' PrevIn brings the last input back into TextBox1.
                   Assert.Equal("2", f.TextBox1.Text)
                   Ui.RightClick(f.PrevToolStripButton, "OnMouseUp")
                   ' Right-clicking Prev and Next steps through earlier inputs, here back to "1"
                   ' and forward to "2".
                   Assert.Equal("1", f.TextBox1.Text)
                   Ui.RightClick(f.NextToolStripButton, "OnMouseUp")
                   Assert.Equal("2", f.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub InsertItemsOfTheToolsMenu()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.ReplaceToolStripMenuItem.PerformClick()
                   Assert.Equal("Replace({},{})", f.TextBox1.Text)
                   ' Caret index 9 is inside the first braces, just after "Replace({".
                   Assert.Equal(9, f.TextBox1.SelectionStart)
                   f.TextBox1.Text = ""
                   f.StrConvToolStripMenuItem.PerformClick()
                   f.TabTToolStripMenuItem.PerformClick()
                   f.Tab4ToolStripMenuItem.PerformClick()
                   ' Tab inserts a tab and Tab4 inserts four spaces, both at the caret inside
                   ' StrConv's brackets.
                   Assert.Equal("StrConv(" & vbTab & "    )", f.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShortcutKeysOfTheTwoBoxes()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox1.Text = "f[x]=a,b\,c"
                   Ui.Key(f.TextBox1, Keys.Control Or Keys.Oemcomma)
                   Ui.Key(f.TextBox1, Keys.Control Or Keys.OemOpenBrackets)
                   Ui.Key(f.TextBox1, Keys.Control Or Keys.OemSemicolon)
                   ' Together these keys turn [] into (), = into :, commas into spaces and an
                   ' escaped \, into a plain comma.
                   Assert.Equal("f(x):a b,c", f.TextBox1.Text)
                   f.TextBox1.Text = "2×3"
                   Ui.Key(f.TextBox1, Keys.Control Or Keys.Multiply)
                   f.TextBox1.Select(3, 0)
                   Ui.Key(f.TextBox1, Keys.Control Or Keys.Divide)
                   ' Ctrl+* turns × into *, and Ctrl+/ inserts "√()" at caret 3.
                   Assert.Equal("2*3√()", f.TextBox1.Text)
                   f.TextBox2.Text = "a" & vbCrLf & "b"
                   f.TextBox1.Text = "@2{//}"
                   Ui.Key(f.TextBox2, Keys.Control Or Keys.D3)
                   ' Only the first line gets the "//" prefix.
                   Assert.Equal("//a" & vbCrLf & "b", f.TextBox2.Text)
                   Ui.Key(f.TextBox2, Keys.Control Or Keys.OemPeriod)
                   ' Ctrl+. prefixes ">" to every line.
                   Assert.Equal(">//a" & vbCrLf & ">b", f.TextBox2.Text)
                   f.txtB = f.TextBox2
                   f.TextBox2.Select(0, 0)
                   Ui.Key(f.TextBox2, Keys.Control Or Keys.Alt Or Keys.Enter)
                   ' Ctrl+Alt+Enter at the top inserts ten line breaks before the text.
                   Assert.StartsWith(New String("x"c, 10).Replace("x", vbCrLf) & ">//a", f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SizeWordWrapAngleAndCommaModes()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.Size = New Size(500, 400)
                   f.SizeSToolStripMenuItem.PerformClick()
                   ' SizeS resets the window to 640x480.
                   Assert.Equal(New Size(640, 480), f.Size)
                   Dim ww As Boolean = f.TextBox2.WordWrap
                   Ui.RightClick(f.SizeSToolStripMenuItem)
                   ' Right-clicking SizeS flips word wrap in the editor.
                   Assert.NotEqual(ww, f.TextBox2.WordWrap)
                   f.DegDToolStripMenuItem.PerformClick()
                   Assert.Equal("0.5", f.ev.EvalStr("SIN(30)"))
                   ' The CSR button shows the letter of the current angle mode.
                   Assert.Equal("D", f.CSRToolStripButton.Text)
                   f.GradGToolStripMenuItem.PerformClick()
                   Assert.Equal("G", f.CSRToolStripButton.Text)
                   ' Picking Grad also unchecks Deg.
                   Assert.True(f.GradGToolStripMenuItem.Checked And Not f.DegDToolStripMenuItem.Checked)
                   f.RadRToolStripMenuItem.PerformClick()
                   Assert.Equal(1, f.ev.AngleMode)
               End Sub)
    End Sub

End Class
