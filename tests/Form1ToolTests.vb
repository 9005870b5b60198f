''' <summary>
''' Exercises Form1's tools beyond plain evaluation: the number-place solver fed from the editor,
''' the keyboard panel in GroupBox1, the ScrKeyBoard window and its owner, the web and UB menu
''' items, the items that start outside programs, and the graph viewer. Each test starts a fresh
''' Form1 through Ui.NewForm1, drives controls with the helper's Click and RightClick, and reads
''' results from the two boxes and Application.OpenForms. The two constants are a puzzle, with 0 for
''' a blank, and its solution, each 81 digits in row order. Rows lays either one out in whatever
''' cell format a test needs.
''' </summary>
Public Class Form1ToolTests

    Private Const PUZZLE As String = "530070000600195000098000060800060003400803001700020006060000280000419005000080079"
    Private Const SOLVED As String = "534678912672195348198342567859761423426853791713924856961537284287419635345286179"

    ''' <summary>
    ''' Maps each of the 81 characters through cell and ends every nine with CRLF; a cell that gives
    ''' "." for "0" turns the first row "530070000" into "53..7....".
    ''' </summary>
    Private Shared Function Rows(ByVal s As String, ByVal cell As Func(Of Char, String)) As String
        Dim rs As String = ""
        For r As Integer = 0 To 8
            For Each c As Char In s.Substring(r * 9, 9)
                rs &= cell(c)
            Next
            rs &= vbCrLf
        Next
        Return rs
    End Function

    <Fact>
    Public Sub NumberPlaceSolvesTheEditorPuzzle()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' The "// puzzle" line goes ahead of the grid; the editor comes back as the
                   ' solved grid alone, followed by one blank line.
                   f.TextBox2.Text = "// puzzle" & vbCrLf & Rows(PUZZLE, Function(c) If(c = "0"c, ".", c.ToString()))
                   Ui.Click(f.NPlaceToolStripButton)
                   Assert.Equal(Rows(SOLVED, Function(c) c.ToString()) & vbCrLf, f.TextBox2.Text)
                   ' IG with right-click Enter reads a grid of "digit space" cells, two spaces a blank
                   f.TextBox1.Text = "IG"
                   ' Each given becomes its digit and a space, and each blank two spaces, so every
                   ' row is 18 characters wide.
                   f.TextBox2.Text = Rows(PUZZLE, Function(c) If(c = "0"c, "  ", c & " "))
                   ' With IG in the input box, Button1's right-click reads that spaced grid and
                   ' gives the same solved output.
                   Ui.RightClick(f.Button1)
                   Assert.Equal(Rows(SOLVED, Function(c) c.ToString()) & vbCrLf, f.TextBox2.Text)
                   ' Three digits are not a full grid, so the editor is replaced by the solver's
                   ' refusal message instead of a solution.
                   f.TextBox2.Text = "123"
                   Ui.Click(f.NPlaceToolStripButton)
                   Assert.Equal(" データの数が合いません。" & vbCrLf, f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub KeyboardUnderTheEditorTypesItsKeys()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' Ui.All collects GroupBox1's buttons at any depth; keys are then found by
                   ' their caption.
                   Dim keys As List(Of Button) = Ui.All(Of Button)(f.GroupBox1)
                   Dim k As Func(Of String, Button) = Function(t) keys.First(Function(b) b.Text = t)
                   Ui.Click(k("7"))
                   ' The "()" key inserts both brackets and leaves the caret between them, at 2.
                   Ui.Click(k("()"))
                   Assert.Equal("7()", f.TextBox1.Text)
                   Assert.Equal(2, f.TextBox1.SelectionStart)
                   ' A right-click on "+", raised as a mouse-up, types its other sign ￢ at the
                   ' caret, inside the brackets.
                   Ui.RightClick(k("+"), "OnMouseUp")
                   Assert.Equal("7(￢)", f.TextBox1.Text)
                   Dim seven As Button = k("7")
                   ' SHIFT turns the captions full-width, so the 7 key now reads ７; its click
                   ' types ７ and its right-click the half-width 7.
                   Ui.Click(k("SHIFT"))
                   Assert.Equal("７", seven.Text)
                   Ui.Click(seven)
                   Ui.RightClick(seven, "OnMouseUp")
                   Assert.Equal("7(￢７7)", f.TextBox1.Text)
                   ' right-click SHIFT shows the keyboard
                   Assert.False(f.GroupBox1.Visible)
                   Ui.RightClick(k("SHIFT"), "OnMouseUp")
                   Assert.True(f.GroupBox1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScrKeyBoardWindowComputesAndSendsToItsOwner()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Dim kb As New ScrKeyBoard
                   ' The owner is where Button1 sends the window's text, here f's input box.
                   kb.Owner = f
                   kb.Show()
                   kb.TextBox1.Text = "1+2"
                   ' Calc replaces the window's text with its value: 1+2 gives 3.
                   Ui.Click(kb.CalcToolStripButton)
                   Assert.Equal("3", kb.TextBox1.Text)
                   Ui.Click(kb.Button1)
                   Assert.Equal("3", f.TextBox1.Text)
                   ' It takes two Prev steps to get back to the entered 1+2, and one Next to
                   ' return to 3.
                   Ui.Click(kb.PrevToolStripButton)
                   Ui.Click(kb.PrevToolStripButton)
                   Assert.Equal("1+2", kb.TextBox1.Text)
                   Ui.Click(kb.NextToolStripButton)
                   Assert.Equal("3", kb.TextBox1.Text)
                   kb.TextBox1.SelectAll()
                   Ui.Click(kb.CopyToolStripButton)
                   ' After Copy of the selected 3, Paste leaves "33": the pasted 3 ends up beside
                   ' the copied one.
                   Ui.Click(kb.PasteToolStripButton)
                   Assert.Equal("33", kb.TextBox1.Text)
                   kb.TextBox1.Select(0, 1)
                   ' Cut takes only the selected first character.
                   Ui.Click(kb.CutToolStripButton)
                   Assert.Equal("3", kb.TextBox1.Text)
                   Ui.Click(kb.NewToolStripButton)
                   Assert.Equal("", kb.TextBox1.Text)
                   ' keys type into its own box; owned by a Ref window, Enter sends there
                   Dim r As New frmRef
                   Ui.Click(r.Button2)
                   Dim kb2 As ScrKeyBoard = Application.OpenForms.OfType(Of ScrKeyBoard)().Last()
                   Assert.Same(r, kb2.Owner)
                   Ui.Click(Ui.All(Of Button)(kb2.GroupBox1).First(Function(b) b.Text = "9"))
                   Ui.Click(kb2.EnterToolStripButton)
                   Assert.Equal("9", r.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WebMenusOpenTheBrowserAndUbRunsThroughTheBatchFile()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox1.Text = "1+1"
                   f.WolframAlphaWToolStripMenuItem.PerformClick()
                   ' The Wolfram item prefixes the input with "Wolfram@ "; Enter then prints a
                   ' "@"-marked query link with the input URL-escaped, "+" becoming %2B.
                   Assert.Equal("Wolfram@ 1+1", f.TextBox1.Text)
                   Ui.Click(f.Button1)
                   Assert.Equal(">Wolfram@ 1+1" & vbCrLf & "{@http://www.wolframalpha.com/#/input/?i=1%2B1}" & vbCrLf, f.TextBox2.Text)
                   f.KeisαnRToolStripMenuItem.PerformClick()
                   ' The Keisαn item opens a further MyBrowser window, making two in all.
                   Assert.Equal(2, Application.OpenForms.OfType(Of MyBrowser)().Count())
                   f.TextBox1.Text = "x"
                   f.UBasicUToolStripMenuItem.PerformClick()
                   Ui.Click(f.Button1)
                   ' With the "UB@ " prefix, Enter runs the text through the batch file and prints
                   ' {ShellError} as the line's value.
                   Assert.Equal(">UB@ x" & vbCrLf & "{ShellError}" & vbCrLf, f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowsProgramsFailToStartWithTheirMessage()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' The Paint item and the keyboard button's right-click let their start failure
                   ' escape as an exception, while the Calc and Help right-clicks each report
                   ' theirs in a dialog, two in all.
                   Assert.ThrowsAny(Of Exception)(Sub() f.PaintPToolStripMenuItem.PerformClick())
                   Ui.RightClick(f.CalcCToolStripMenuItem)
                   Ui.RightClick(f.HelpHToolStripMenuItem)
                   Assert.Equal(2, Ui.Seen.Count)
                   Assert.ThrowsAny(Of Exception)(Sub() Ui.RightClick(f.SKeyboardToolStripButton))
               End Sub)
    End Sub

    <Fact>
    Public Sub GViewerOpensTheViewer()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox1.Text = "@"
                   Ui.Click(f.GViewerToolStripButton)
                   ' With "@" in the input box, the viewer opens empty, with no image in its
                   ' picture box.
                   Assert.Null(Application.OpenForms.OfType(Of Graph)().Single().PictureBox1.Image)
                   ' the menu types GViewer and sends Enter (Mono's SendKeys delivers no keys: Enter is
                   ' pressed here)
                   f.TextBox1.Text = ""
                   f.GViewerGToolStripMenuItem.PerformClick()
                   ' The menu only types GViewer into the input box; the Button1 click plays the
                   ' Enter, which prints {COMMAND} and opens a second viewer.
                   Assert.Equal("GViewer", f.TextBox1.Text)
                   Ui.Click(f.Button1)
                   Assert.Equal(">GViewer" & vbCrLf & "{COMMAND}" & vbCrLf, f.TextBox2.Text)
                   Assert.Equal(2, Application.OpenForms.OfType(Of Graph)().Count())
               End Sub)
    End Sub

End Class
