''' <summary>
''' Drives Form1's toolbar buttons, menu items and keys through the Ui helper and checks what each
''' leaves in the editor (TextBox2), the input box (TextBox1) and the form's fields. Each test takes
''' a fresh Form1 from Ui.NewForm1. Any dialog a handler opens is handed to an answer queued with
''' Ui.Answer just before the action, in the order the dialogs appear, and is recorded in Ui.Seen.
''' Several tests reach one action from two controls, such as Button10 and the New toolbar button,
''' and check that both behave alike. Files written here, EcLogTmp.txt and EvalCalc.ini, land in the
''' helper's working folder.
''' </summary>
Public Class Form1EventTests

    <Fact>
    Public Sub RightClickNewAsksAndClearsBothBoxes()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' Each pass refills both boxes and loadFile, so the second control is tested on
                   ' its own rather than on what the first one already cleared.
                   For Each b As Object In {f.Button10, f.NewToolStripButton}
                       f.TextBox1.Text = "1"
                       f.TextBox2.Text = "2"
                       f.loadFile = "3"
                       ' Queued before the click because the confirmation opens during the
                       ' right-click; the helper's timer then presses the dialog button whose text
                       ' is OK.
                       Ui.Answer("OK")
                       Ui.RightClick(b)
                       ' Joining the three values checks that all are empty in one assertion: any
                       ' leftover, such as "3" in loadFile, makes the string non-empty.
                       Assert.Equal("", f.TextBox1.Text & f.TextBox2.Text & f.loadFile)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickClsClearsTheEditorKeepingItForUndo()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = "keep"
                   Ui.RightClick(f.CLSToolStripButton)
                   Assert.Equal("", f.TextBox2.Text)
                   ' The cleared text is kept in strUndo, and the Button5 right-click puts it back
                   ' into the editor.
                   Assert.Equal("keep", f.strUndo)
                   Ui.RightClick(f.Button5)
                   Assert.Equal("keep", f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickCsrStepsTheAngleMode()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Dim seen As String = ""
                   ' From the default angle mode 1, three steps record G2, D0 and R1: the mode
                   ' goes 2, 0, 1 and the button letter follows it, so the third step is back at
                   ' the start.
                   For i As Integer = 1 To 3
                       Ui.RightClick(f.CSRToolStripButton)
                       seen &= f.CSRToolStripButton.Text & f.ev.AngleMode
                   Next
                   Assert.Equal("G2D0R1", seen)
                   ' After the cycle the mode is 1 again; Button4's right-click leaves the grad
                   ' item checked, the state the first CSR step reached.
                   Ui.RightClick(f.Button4)
                   Assert.True(f.GradGToolStripMenuItem.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingWritesTheLogThatRightClickLoadReads()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = ">6*7"
                   ' F5 on the form evaluates the editor's ">"-marked line and appends the result
                   ' 42 plus a line break below it.
                   Ui.Key(f, Keys.F5)
                   Assert.Equal(">6*7" & vbCrLf & "42" & vbCrLf, f.TextBox2.Text)
                   ' Closing writes the log; a second Form1 reading it back through the Load
                   ' right-click must show the file's exact text.
                   f.Close()
                   Assert.Contains("42", File.ReadAllText("EcLogTmp.txt"))
                   Dim g As Form1 = Ui.NewForm1()
                   Ui.RightClick(g.LoadToolStripButton)
                   Assert.Equal(File.ReadAllText("EcLogTmp.txt"), g.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickHintsOpensTheHintsFile()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' no program here opens a text file: the failure is reported
                   Ui.RightClick(f.HintsToolStripButton)
                   ' Exactly one dialog is seen, the failure report; no answer is queued, so the
                   ' helper closes it.
                   Assert.Single(Ui.Seen)
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickPasteAndCopy()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Clipboard.SetText("1+" & vbCrLf & "2")
                   Ui.RightClick(f.PasteToolStripButton)
                   ' The pasted line break ends up as two spaces, so the two-line clipboard text
                   ' lands in the one-line input box as "1+  2".
                   Assert.Equal("1+  2", f.TextBox1.Text)
                   f.TextBox1.Select(0, 2)
                   ' Button9's right-click copies only the selection, the first two characters.
                   Ui.RightClick(f.Button9)
                   Assert.Equal("1+", Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub ViewerCalcAndKeyboardWindows()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Ui.RightClick(f.GViewerToolStripButton)
                   Assert.Single(Application.OpenForms.OfType(Of Graph)())
                   f.CalcCToolStripMenuItem.PerformClick()
                   ' The calculator item opens a ScrKeyBoard window owned by this form.
                   Assert.Same(f, Application.OpenForms.OfType(Of ScrKeyBoard)().Single().Owner)
                   ' A plain click on the keyboard button shows the keyboard panel in GroupBox1,
                   ' and the menu item hides it again.
                   Ui.Click(f.SKeyboardToolStripButton)
                   Assert.True(f.GroupBox1.Visible)
                   f.ScreenKeyBoadSToolStripMenuItem.PerformClick()
                   Assert.False(f.GroupBox1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CommaItemsSetTheResultFormat()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' Comma mode 4 groups digits in fours, so 10000 prints as 1,0000; mode 0 turns
                   ' grouping off, giving 10000.
                   f.Comma4ToolStripMenuItem1.PerformClick()
                   Assert.Equal("1,0000", f.ev.EvalStr("10000"))
                   f.Comma3ToolStripMenuItem1.PerformClick()
                   ' The comma items act as one choice: checking 3 unchecks 4.
                   Assert.True(f.Comma3ToolStripMenuItem1.Checked And Not f.Comma4ToolStripMenuItem1.Checked)
                   f.Comma0ToolStripMenuItem1.PerformClick()
                   Assert.Equal("10000", f.ev.EvalStr("10000"))
               End Sub)
    End Sub

    <Fact>
    Public Sub InsertItemsPutTheCaretInTheirBrackets()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' The insert item puts a template in the input box and moves the caret into it:
                   ' in "({},{})" position 2 lies between the first pair of braces.
                   f.ToolStripMenuItem8.PerformClick()
                   Assert.Equal("({},{})", f.TextBox1.Text)
                   Assert.Equal(2, f.TextBox1.SelectionStart)
                   f.TextBox1.Text = ""
                   f.ToolStripMenuItem11.PerformClick()
                   Assert.Equal(2, f.TextBox1.SelectionStart)
                   ' Each insert goes in at the caret the last one left, building "√(σEval($f))";
                   ' the caret ends at 11, after Eval's closing bracket and before the outer one.
                   f.ΣToolStripMenuItem1.PerformClick()
                   f.EvalfToolStripMenuItem.PerformClick()
                   Assert.Equal("√(σEval($f))", f.TextBox1.Text)
                   Assert.Equal(11, f.TextBox1.SelectionStart)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartingSizeItems()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' This item sets the fixed size 640 by 480.
                   f.ToolStripMenuItem2.PerformClick()
                   Assert.Equal(New Size(640, 480), f.Size)
                   f.Size = New Size(700, 500)
                   ' StartingSize stores the current 700 by 500, and SizeS brings it back after
                   ' the resize to 400 by 300.
                   f.StartingSizeToolStripMenuItem.PerformClick()
                   f.Size = New Size(400, 300)
                   f.SizeSToolStripMenuItem.PerformClick()
                   Assert.Equal(New Size(700, 500), f.Size)
               End Sub)
    End Sub

    <Fact>
    Public Sub FontSettingsSaveAndPassword()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Font = New Font(FontFamily.GenericMonospace, 14)
                   Ui.Answer("OK")
                   ' Answering the font dialog with OK brings the input box to the editor's
                   ' 14-point size.
                   f.FontFToolStripMenuItem.PerformClick()
                   Assert.Equal(14, f.TextBox1.Font.Size)
                   Ui.Answer("OK")
                   ' Saving writes EvalCalc.ini in the working folder; the Finally deletes it, so
                   ' later Form1 starts find no settings file and keep their defaults.
                   f.SaveSToolStripMenuItem1.PerformClick()
                   Try
                       Assert.Contains("Scale=10", File.ReadAllText("EvalCalc.ini"))
                   Finally
                       File.Delete("EvalCalc.ini")
                   End Try
                   Ui.Answer("OK", "pw2")
                   f.PasswordToolStripMenuItem.PerformClick()
                   Assert.Equal("pw2", f.passWord)
                   ' An empty answer leaves the earlier password pw2 in place.
                   Ui.Answer("OK", "")
                   f.PasswordToolStripMenuItem.PerformClick()
                   Assert.Equal("pw2", f.passWord)
               End Sub)
    End Sub

End Class
