Imports System.Reflection

Public Class Form1FileTests

    <Fact>
    Public Sub OpenLoadsTheFileAndSaveWritesTheEditor()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' Ui.Dir is the helper's temporary folder, which is also the UI thread's
                   ' working folder.
                   Dim p As String = Path.Combine(Ui.Dir, "in.txt")
                   ' The file has a bare LF line end, and the editor shows it as CRLF: "a", CRLF,
                   ' "b". loadFile keeps that same loaded text.
                   File.WriteAllText(p, "a" & vbLf & "b")
                   Ui.Answer("Open", p)
                   f.OpenOToolStripMenuItem.PerformClick()
                   Assert.Equal("a" & vbCrLf & "b", f.TextBox2.Text)
                   Assert.Equal(f.TextBox2.Text, f.loadFile)
                   f.TextBox2.Text = "日本"
                   Dim q As String = Path.Combine(Ui.Dir, "out.txt")
                   ' The Save answer puts q into the file dialog's file name box and then presses
                   ' Save.
                   Ui.Answer("Save", q)
                   Ui.Click(f.SaveToolStripButton)
                   Assert.Equal("日本", File.ReadAllText(q))
                   ' "@" in the input box saves in UTF-8
                   File.Delete(q)
                   f.TextBox1.Text = "@"
                   Ui.Answer("Save", q)
                   f.SaveSToolStripMenuItem.PerformClick()
                   Assert.Equal("日本", File.ReadAllText(q, Text.Encoding.UTF8))
               End Sub)
    End Sub

    <Fact>
    Public Sub StartArgumentOpensTextAfterAskingAndImagesInTheViewer()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' LoadTextBox2(String) is not public, so it is reached by reflection with its
                   ' exact parameter list; it is the method the start uses to open its argument.
                   Dim load As MethodInfo = GetType(Form1).GetMethod("LoadTextBox2", BindingFlags.Instance Or BindingFlags.NonPublic,
                                                                     Nothing, New Type() {GetType(String)}, Nothing)
                   Dim p As String = Path.Combine(Ui.Dir, "arg.txt")
                   File.WriteAllText(p, "x=1")
                   ' A text file is loaded only after a confirmation, which this OK answers.
                   Ui.Answer("OK")
                   load.Invoke(f, New Object() {p})
                   Assert.Equal("x=1", f.TextBox2.Text)
                   Dim img As String = Path.Combine(Ui.Dir, "a.png")
                   Using b As New Bitmap(3, 2)
                       b.Save(img, Imaging.ImageFormat.Png)
                   End Using
                   ' An image file opens in a Graph viewer window instead of the editor; the 3 by
                   ' 2 bitmap arrives with its size intact.
                   load.Invoke(f, New Object() {img})
                   Dim g As Graph = Application.OpenForms.OfType(Of Graph)().Single()
                   Assert.Equal(New Size(3, 2), g.PictureBox1.Image.Size)
                   ' a file that is no image is reported
                   load.Invoke(f, New Object() {p.Replace(".txt", ".jpg")})
                   ' arg.jpg was never written, so its load fails; the failure report is the
                   ' second dialog seen, after the text file's confirmation.
                   Assert.Equal(2, Ui.Seen.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickOpenAndSaveChooseTheFolder()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' Two answers queue in order, Cancel for the first dialog the Open right-click
                   ' shows and Yes for the next, and together they leave mySelectedPath at the
                   ' program's start folder.
                   Ui.Answer("Cancel")
                   Ui.Answer("Yes")
                   Ui.RightClick(f.OpenToolStripButton)
                   Assert.Equal(Application.StartupPath, f.mySelectedPath)
                   ' With no answer queued, the helper closes the Save item's dialog, and
                   ' mySelectedPath becomes empty.
                   Ui.RightClick(f.SaveSToolStripMenuItem)
                   Assert.Equal("", f.mySelectedPath)
               End Sub)
    End Sub

    <Fact>
    Public Sub EnCryptThenDeCryptTheFileNamedInTheEditor()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Dim p As String = Path.Combine(Ui.Dir, "c.txt")
                   File.WriteAllText(p, "secret 42")
                   ' TextBox1 holds the key; a leading "@" in the editor marks the rest as a file
                   ' name.
                   f.TextBox1.Text = "key"
                   f.TextBox2.Text = "@" & p
                   ' Encrypting writes the file with ".enc" appended, which the next step
                   ' decrypts, and its first dialog ends with ":Success!|".
                   f.EnCriptEToolStripMenuItem.PerformClick()
                   Assert.EndsWith(":Success!|", Ui.Seen(0))
                   f.TextBox2.Text = "@" & p & ".enc"
                   ' Decrypting writes the plain text beside the source under the same name with a
                   ' leading underscore, _c.txt.
                   f.DeCriptDToolStripMenuItem.PerformClick()
                   Assert.Equal("secret 42", File.ReadAllText(Path.Combine(Ui.Dir, "_c.txt")))
                   ' a name that does not end in .enc is refused
                   f.TextBox2.Text = p
                   ' This refusal is the third dialog seen, index 2, after the encrypt's success
                   ' report and the decrypt's own dialog.
                   f.DeCriptDToolStripMenuItem.PerformClick()
                   Assert.Contains("拡張子", Ui.Seen(2))
               End Sub)
    End Sub

    <Fact>
    Public Sub DotExtensionRunSavesTheEditorForItsProgram()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   ' ".." runs the command through EcChild.bat, which is written when missing
                   f.TextBox1.Text = "..py;python3 $0"
                   f.TextBox2.Text = "# coding: utf-8" & vbCrLf & "print(1)"
                   Ui.Click(f.RunToolStripButton)
                   Assert.Equal("# coding: utf-8" & vbCrLf & "print(1)", File.ReadAllText("EcTmp.py"))
                   Assert.True(File.Exists("EcChild.bat"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RightClickRunSavesAndStartsTheScript()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = "WScript.Echo 1"
                   ' The right-click saves the editor to vbstmp.vbs and starts it; exactly one
                   ' dialog is seen.
                   Ui.RightClick(f.Button8)
                   Assert.Equal("WScript.Echo 1", File.ReadAllText("vbstmp.vbs"))
                   Assert.Single(Ui.Seen)
                   ' "\" compiles the editor text as VB (with the vbnc of stubs/) and runs its Sub Main
                   Dim path0 As String = Environment.GetEnvironmentVariable("PATH")
                   ' The stubs folder goes first on PATH, joined with ":" as on Unix, so the "\"
                   ' run finds that vbnc; the Finally puts PATH back for later tests.
                   Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs")) & ":" & path0)
                   Try
                       f.TextBox1.Text = "\"
                       ' A Sub Main that writes vb.txt shows that the compiled program really ran
                       ' in the working folder.
                       f.TextBox2.Text = "Module M" & vbCrLf & "Sub Main()" & vbCrLf & "IO.File.WriteAllText(""vb.txt"", ""ran"")" & vbCrLf & "End Sub" & vbCrLf & "End Module"
                       Ui.RightClick(f.RunToolStripButton)
                   Finally
                       Environment.SetEnvironmentVariable("PATH", path0)
                   End Try
                   Assert.Equal("ran", File.ReadAllText("vb.txt"))
                   ' The compile and run show one dialog.
                   Assert.Single(Ui.Seen)
               End Sub)
    End Sub

End Class
