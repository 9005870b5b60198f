''' <summary>
''' Checks what Form1 does as it starts and how it evaluates text: the settings and hints read at
''' load, Enter and Run over the input box and the editor, the prompt mode, and the Ref window. Each
''' test starts a fresh Form1 through Ui.NewForm1 in the helper's working folder, which holds copies
''' of readme.txt and hints.txt. The settings file is written before a start and deleted after it,
''' so the same test can then check a start without it.
''' </summary>
Public Class Form1StartTests

    <Fact>
    Public Sub StartReadsSettingsAndHintsFiles()
        Ui.Run(Sub()
                   ' One key=value per line with LF ends; each value here moves a field off its
                   ' default, for example AngleMode 0 against the default 1 and UbMode 4 against
                   ' 0.
                   File.WriteAllText("EvalCalc.ini", "AngleMode=0" & vbLf & "CommaMode=3" & vbLf & "Scale=2" & vbLf & "UbMode=4" & vbLf)
                   Dim hints As String = File.ReadAllText("hints.txt")
                   Try
                       Dim f As Form1 = Ui.NewForm1()
                       Assert.Equal(0, f.ev.AngleMode)
                       ' Angle mode 0 shows as the checked degree item and the letter D on the CSR
                       ' button.
                       Assert.True(f.DegDToolStripMenuItem.Checked)
                       Assert.Equal("D", f.CSRToolStripButton.Text)
                       Assert.Equal(3, f.ev.ansMode)
                       Assert.Equal(2, f.ev.divScale)
                       Assert.Equal(4, f.ubMode)
                       ' The hints are held with CRLF line ends, so the file's LF ends are
                       ' converted before comparing.
                       Assert.Equal(hints.Replace(vbLf, vbCrLf), f.hints)
                       ' the start opens its argument (here the test host's) as a file
                       Assert.StartsWith("EvalCalc : Open:Sure ?", Ui.StartSeen)
                   Finally
                       File.Delete("EvalCalc.ini")
                   End Try
                   ' without the settings file the defaults stand
                   Dim g As Form1 = Ui.NewForm1()
                   Assert.Equal(1, g.ev.AngleMode)
                   Assert.Equal(0, g.ubMode)
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterComputesTheTypedLine()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox1.Text = "1+2*3"
                   ' Enter echoes the line with a ">" prefix, appends the result and a line break,
                   ' and empties the input box: 1+2*3 gives 7 by the usual precedence.
                   Ui.Click(f.Button1)
                   Assert.Equal(">1+2*3" & vbCrLf & "7" & vbCrLf, f.TextBox2.Text)
                   Assert.Equal("", f.TextBox1.Text)
                   ' Full-width digits and × are taken as 2 and *, so ２×３ gives 6, while the echo
                   ' keeps the typed form.
                   f.TextBox1.Text = "２×３"
                   Ui.Click(f.EnterToolStripButton)
                   Assert.Equal(">２×３" & vbCrLf & "6" & vbCrLf, f.TextBox2.Text)
                   ' The history keeps the echoed line with its ">".
                   Assert.Contains(">1+2*3", f.history)
               End Sub)
    End Sub

    <Fact>
    Public Sub RunEvaluatesMarkedLinesAndBlocks()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' Traced: "#sum" stays; ">1+1" gains 2; "plain text" is dropped; the lines
                   ' between ">>" and "<<" join, leading spaces trimmed, into ">2*3" giving 6; and
                   ' a trailing " _" joins the next line into ">1 + 2" giving 3. The output ends
                   ' with a line break.
                   f.TextBox2.Text = String.Join(vbCrLf, "#sum", ">1+1", "plain text", ">>", "2*", "  3", "<<", ">1 + _", "  2")
                   Ui.Click(f.Button8)
                   Assert.Equal(String.Join(vbCrLf, "#sum", ">1+1", "2", ">2*3", "6", ">1 + 2", "3", ""), f.TextBox2.Text)
                   ' a ">>" on the last line opens an empty block
                   f.TextBox2.Text = ">1+1" & vbCrLf & ">>"
                   Ui.Click(f.Button8)
                   ' The open block shows as a bare ">" line after the 1+1 result; only the start
                   ' of the text is checked.
                   Assert.StartsWith(">1+1" & vbCrLf & "2" & vbCrLf & ">" & vbCrLf, f.TextBox2.Text)
                   ' an HTML text opens in the browser window instead
                   f.TextBox2.Text = "<html><body>1</body></html>"
                   f.RunRToolStripMenuItem.PerformClick()
                   Assert.True(Application.OpenForms.OfType(Of MyBrowser)().Single().Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub PromptLineIsEvaluatedOnEnter()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' Ctrl+period in the input box starts prompt mode, writing ">>> " into the
                   ' editor.
                   Ui.Key(f.TextBox1, Keys.Control Or Keys.OemPeriod)
                   Assert.Equal(">>> ", f.TextBox2.Text)
                   f.TextBox2.AppendText("1+2")
                   ' Enter in the editor evaluates the text after the last prompt, then appends
                   ' the result 3 and a fresh prompt.
                   Ui.Key(f.TextBox2, Keys.Enter)
                   Assert.Equal(">>> 1+2" & vbCrLf & "3" & vbCrLf & ">>> ", f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsReadmeInRefWindow()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.ReadMeRToolStripMenuItem.PerformClick()
                   Dim r As frmRef = Application.OpenForms.OfType(Of frmRef)().Single()
                   ' The readme is shown with CRLF line ends, so the file's LF ends are converted
                   ' before comparing.
                   Assert.Equal(File.ReadAllText("readme.txt").Replace(vbLf, vbCrLf), r.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RefWindowEvaluatesTheSelection()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = "x" & vbCrLf & "2^10"
                   ' txtB names the box that the Ref button reads, here the editor.
                   f.txtB = f.TextBox2
                   ' Select(3, 4) picks "2^10": "x" and its CRLF take indices 0 to 2.
                   f.TextBox2.Select(3, 4)
                   ' The right-click is raised as a mouse-up; the selection and its value, 1024,
                   ' land on two lines of a new Ref window.
                   Ui.RightClick(f.RefToolStripButton, "OnMouseUp")
                   Dim r As frmRef = Application.OpenForms.OfType(Of frmRef)().Single()
                   Assert.Equal("2^10" & vbCrLf & "1024", r.TextBox1.Text)
                   ' Compute in the Ref window evaluates its whole text
                   r.TextBox1.Text = "3*3"
                   Ui.Click(r.Button1)
                   ' Compute appends the value of the window's whole text on a new line.
                   Assert.Equal("3*3" & vbCrLf & "9", r.TextBox1.Text)
                   ' a plain click opens the editor text in a new Ref window
                   f.TextBox2.Select(0, 0)
                   Ui.Click(f.RefToolStripButton)
                   ' With nothing selected, the plain click opens a second Ref window.
                   Assert.Equal(2, Application.OpenForms.OfType(Of frmRef)().Count())
                   ' with "@" in the input box, right-click shows the editor's markup unescaped
                   f.TextBox1.Text = "@"
                   f.TextBox2.Text = "<pre>&lt;b&gt;x<br />y</pre>"
                   Ui.RightClick(f.RefToolStripButton, "OnMouseUp")
                   ' The &lt; and &gt; entities become < and >, <br /> becomes a line break and
                   ' the pre tags are dropped, giving "<b>x" CRLF "y".
                   Assert.Equal("<b>x" & vbCrLf & "y", Application.OpenForms.OfType(Of frmRef)().Last().TextBox1.Text)
               End Sub)
    End Sub

End Class
