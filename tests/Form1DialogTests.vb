''' <summary>
''' Runs Form1's dialogs end to end on a real form. Ui.Answer sets up the reply to the next dialog,
''' either as a routine that fills its controls and presses a button or as a button name with any
''' input text. The menu click then opens that dialog. Each test checks what the answered dialog
''' changed on the form or its evaluator. The settings test also writes EvalCalc.ini and reads it
''' back through a second Form1 before deleting the file.
''' </summary>
Public Class Form1DialogTests

    <Fact>
    Public Sub ReplaceAndStrConvDialogsChangeTheSelection()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.TextBox2.Text = "a-b-c"
                   ' txtB picks the box that the Replace and StrConv commands work on.
                   f.txtB = f.TextBox2
                   f.TextBox2.SelectAll()
                   Ui.Answer(Sub(d)
                                 Dim r As ReplaceDialog = d
                                 r.TextBox1.Text = "-"
                                 r.TextBox2.Text = "+"
                                 r.OK_Button.PerformClick()
                             End Sub)
                   f.ReplaceRToolStripMenuItem.PerformClick()
                   Assert.Equal("a+b+c", f.TextBox2.Text)
                   ' The searched text is kept in strFind.
                   Assert.Equal("-", f.strFind)
                   f.TextBox2.Text = "a-b" & vbCrLf & "c-d"
                   f.TextBox2.SelectAll()
                   ' A plain OK reuses the previous "-" and "+", and the replace reaches across
                   ' the line break.
                   Ui.Answer("OK")
                   f.ReplaceRToolStripMenuItem.PerformClick()
                   Assert.Equal("a+b" & vbCrLf & "c+d", f.TextBox2.Text)
                   f.TextBox2.Text = "a+b+c"
                   f.TextBox2.SelectAll()
                   Ui.Answer(Sub(d)
                                 Dim s As StrConvDialog = d
                                 ' Item 0 converts to upper case.
                                 s.ListBox1.SelectedIndex = 0
                                 s.OK_Button.PerformClick()
                             End Sub)
                   f.StrConvHToolStripMenuItem.PerformClick()
                   Assert.Equal("A+B+C", f.TextBox2.Text)
                   ' nothing picked leaves the text as it is
                   f.TextBox2.SelectAll()
                   Ui.Answer("OK")
                   f.StrConvHToolStripMenuItem.PerformClick()
                   Assert.Equal("A+B+C", f.TextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsDialogAppliesAndSaveWritesTheSettingsFile()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Ui.Answer(Sub(d)
                                 Dim s As SettingsDialog = d
                                 ' Opened from SetT, the dialog hides its Save button; opened from
                                 ' SettingsP, it shows it.
                                 Assert.False(s.Button1.Visible)
                                 s.ComboBox1.SelectedIndex = 2
                                 s.ComboBox2.SelectedIndex = 1
                                 s.TextBox1.Text = "4"
                                 s.TextBox3.Text = "600"
                                 s.TextBox4.Text = "400"
                                 ' Angle item 2, comma item 1, scale 4, a 600x400 window and
                                 ' append mode are each checked below.
                                 s.CheckBox1.Checked = True
                                 s.OK_Button.PerformClick()
                             End Sub)
                   f.SetTToolStripMenuItem.PerformClick()
                   Assert.Equal(2, f.ev.AngleMode)
                   Assert.True(f.Comma3ToolStripMenuItem1.Checked)
                   Assert.Equal("1,234.5", f.ev.EvalStr("1234.5"))
                   Assert.Equal(New Size(600, 400), f.Size)
                   ' Settings shows Save, which asks and then writes the file
                   Ui.Answer(Sub(d)
                                 Dim s As SettingsDialog = d
                                 s.TextBox2.Text = "1.08"
                                 s.Button1.PerformClick()
                             End Sub)
                   ' This OK confirms the save question that Button1 raises.
                   Ui.Answer("OK")
                   f.SettingsPToolStripMenuItem.PerformClick()
                   Try
                       Dim g As Form1 = Ui.NewForm1()
                       Assert.Equal(2, g.ev.AngleMode)
                       ' Scale 4, set in the first dialog, came back too, though Save was pressed
                       ' in a later one.
                       Assert.Equal(4, g.ev.divScale)
                       Assert.Equal(1.08, g.ev.tax)
                       Assert.Equal(New Size(600, 400), g.Size)
                       ' append mode came back too
                       g.TextBox1.Text = "1"
                       Ui.Click(g.Button1)
                       g.TextBox1.Text = "1"
                       Ui.Click(g.Button1)
                       ' In append mode each input is echoed after ">", with its result on the
                       ' next line.
                       Assert.Equal(">1" & vbCrLf & "1" & vbCrLf & ">1" & vbCrLf & "1" & vbCrLf, g.TextBox2.Text)
                   Finally
                       ' The file is removed so that later forms start without these settings.
                       File.Delete("EvalCalc.ini")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ScaleAndTaxAskForTheirValues()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Ui.Answer("OK", "3")
                   f.ScaleSToolStripMenuItem.PerformClick()
                   Assert.Equal("0.333", f.ev.EvalStr("1/3"))
                   Ui.Answer("OK", "500")
                   f.ScaleSToolStripMenuItem.PerformClick()
                   ' 500 is held to the upper limit of 100 decimals.
                   Assert.Equal(100, f.ev.divScale)
                   ' the Settings dialog keeps the same range
                   Ui.Answer(Sub(d)
                                 Dim s As SettingsDialog = d
                                 s.TextBox1.Text = "-2"
                                 s.OK_Button.PerformClick()
                             End Sub)
                   f.SetTToolStripMenuItem.PerformClick()
                   ' -2 is raised to 0 decimals, so 2/3 rounds to 1.
                   Assert.Equal("1", f.ev.EvalStr("2/3"))
                   Ui.Answer("OK", "1.08")
                   f.TaxTToolStripMenuItem1.PerformClick()
                   Assert.Equal("108", f.ev.EvalStr("TAX(100)"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndRightClickShowsTheEditorAsHtml()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   f.AboutAToolStripMenuItem1.PerformClick()
                   ' Ui.Seen keeps the text of each message shown, in order.
                   Assert.Equal("About:EvalCalc" & vbCrLf & "Version 1.0.0|", Ui.Seen(0))
                   f.TextBox2.Text = "<b>x</b>"
                   ' Right-clicking About opens a MyBrowser window for the editor text.
                   Ui.RightClick(f.AboutToolStripButton)
                   Assert.True(Application.OpenForms.OfType(Of MyBrowser)().Single().Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CalendarInsertsThePickedDate()
        Ui.Run(Sub()
                   Dim f As Form1 = Ui.NewForm1()
                   Ui.RightClick(f.NPlaceToolStripButton)
                   Dim c As CalendarDialog = Application.OpenForms.OfType(Of CalendarDialog)().Single()
                   c.MonthCalendar1.SetDate(New Date(2026, 12, 15))
                   Ui.Click(c.OK_Button)
                   ' The picked date goes into the input wrapped in braces, as year/month/day.
                   Assert.Equal("{2026/12/15}", f.TextBox1.Text)
               End Sub)
    End Sub

End Class
