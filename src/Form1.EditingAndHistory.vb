' Editing commands, history navigation and tool launchers for the calculator form. Most edit
' commands read the current selection of txtB through GetStrings and write back through
' SetStrings. Two history lists pair with a cursor each: exprListOut with cntListOut for TextBox2,
' and exprListIn with cntListIn for TextBox1. Every output-history step calls AddListOut first, so
' the text being replaced is recorded before the cursor moves. Other handlers move values between
' the settings dialog and ev, encrypt or decrypt the file named in TextBox2, or save TextBox2 as a
' temporary file and start it according to the extension typed in TextBox1.
Imports System.Math
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Function addBOL(ByVal n As Integer, ByVal ch As String) As String
        'n ·²Ìß¨Ş²Ô¿°ÄÞ¤ ¤¤ËŞ°¼Ï «ŞÙÄÞÙ¨Ş¼ Î×°ÄŞÃŞØ,
        '¼ŞÁÌŞ²Ä«Ş· Ï Ï n =3 n = 5 n = 10 n= 20 ·¸²Ü ¸ŞÀ
        Dim strWork, strResult, strDoubled As String
        ' A line that already starts with two copies of ch is never prefixed again. A line
        ' starting with a single copy still gets one more.
        strDoubled = ch & ch
        strResult = ""
        strWork = ""
        ' Any n below 1 is treated as 1, so every line becomes a candidate. n is ByVal, so the
        ' caller's value is not changed.
        If n < 1 Then
            n = 1 '®°Û¶°Ìß¤Ì0Å°¼ÏÃŞÛÌğØÏÃÞ×²İÌß¤Ì1Å°¼Ï«Ş¸Ş
        End If
        For i = 0 To TextBox2.Lines.Length - 1
            '·­·®¶İ¸ŞİÔ¿°ÄÞÈÙà°İ¤Ì0Å°¼ÏÉ²İÃŞÚ²İ
            '·­·®¶İ¸ŞİÔ¿°ÄŞÈÙà°İ¤Ì1Å°¼Ïİ¸Ş/ {3}İ,{5}İ,{10}İ,{20}İ. .
            strWork = TextBox2.Lines(i)
            If strWork.StartsWith(strDoubled) Or i Mod n <> 0 Then
                strResult = strResult + strWork
            Else
                strResult = strResult + ch + strWork
            End If
            ' CrLf goes only between lines, so the result has as many lines as TextBox2.Lines and
            ' no trailing break.
            If i < TextBox2.Lines.Length - 1 Then
                strResult = strResult + vbCrLf '¶İ¸ŞİÄŞ°Ù
            End If
        Next
        Return strResult
    End Function
    ''' <summary>
    ''' Same as addBOL(n, ch) with every line a candidate, which matches the n = 1 case.
    ''' </summary>
    Private Function addBOL(ByVal ch As String) As String
        ' Í²Ø¹ÀŞ{3}{5}{10}{20}²İÌß¤ÌïÅÙÉÙ»ŞÆ°Ì§Ú»ï³
        Dim strWork, strResult, strDoubled As String
        strDoubled = ch & ch
        strResult = ""
        strWork = ""
        For i = 0 To TextBox2.Lines.Length - 1
            '·­·®¶İ¸ŞİÔ¿°ÄÞÈÙà°İ¤Ì2Êßà°²¿İÄİÈ¸ŞÔ°º¯¼ÑÊß°
            strWork = TextBox2.Lines(i)
            If strWork.StartsWith(strDoubled) Then
                '·­·®¶İ¸ŞİÔ¿°ÄÞ¤Ìİ¸ŞÔ­²ÀŞ-Ÿº¯¼Ñ²İ¼Ş¬½Ş°
                strResult = strResult + strWork
            Else
                strResult = strResult + ch + strWork
            End If
            If i < TextBox2.Lines.Length - 1 Then
                strResult = strResult + vbCrLf '¶İ¸ŞİÄŞ°Ù
            End If
        Next
        Return strResult
    End Function
    ''' <summary>
    ''' Finds the caret's 1-based column (X) and row (Y) in TextBox2 by counting LF characters
    ''' before SelectionStart. endPos is set to the index of the LF that ends the caret's line, or
    ''' to the text length + 1 on the last line. Example: for "ab" CR LF "cd" with the caret at 5,
    ''' the first LF at 3 is before the caret, so iWork = 4 and the row is 2. No later LF exists, so
    ''' endPos = 7 and the column is 5 - 4 + 1 = 2.
    ''' </summary>
    Private Function getPos(ByRef endPos As Integer) As Point
        '·­·®¶Ì³²İÌßÄŞ¸Şİ°¼Ï
        Dim strWork As String
        Dim intRow, intCol, intCaret, iWork As Integer
        strWork = TextBox2.Text
        intCaret = TextBox2.SelectionStart
        intRow = 1
        iWork = 0
        'iWork=·­·®¶îñÊß½ÁªÙÄÞ¯¸½°¼Ï(¤·²Æ°ÌÊÑÒİÄ×Úà)
        'endPos= ´ÉêÃŞ³¶İ¸ŞİÅŞ°¼Ï(100%Åİ¸ŞİÏÃÞÀÞ¸Û²)
        While True
            endPos = strWork.IndexOf(vbLf, iWork)
            ' An LF at or after the caret ends the caret's own line. A caret placed just before
            ' the break still counts on that line.
            If endPos < 0 Or endPos >= intCaret Then Exit While
            'Lf(&H0A)ºÀ°Ù²ÁİÌ¸Å°
            iWork = endPos + 1
            intRow = intRow + 1
        End While
        If endPos = -1 Then endPos = Len(TextBox2.Text) + 1
        ' iWork is the index just after the last LF before the caret, which is the start of the
        ' caret's line.
        intCol = intCaret - iWork + 1
        Return New Point(intCol, intRow)
    End Function
    Private Function rowPos(ByRef endPos As Integer) As Integer
        Return getPos(endPos).Y
    End Function
    ''' <summary>
    ''' Passing the literal 0 to the ByRef parameter makes VB use a temporary, so the endPos value
    ''' is thrown away.
    ''' </summary>
    Private Function rowPos() As Integer
        Return getPos(0).Y
    End Function
    Private Function colPos() As Integer
        Return getPos(0).X
    End Function

    ''' <summary>
    ''' Takes the caret's line of TextBox2 and strips a leading "&gt;&gt;&gt;" prompt. On the last
    ''' line, the text is evaluated and the result and a fresh prompt are appended. On any earlier
    ''' line, the accepted text is appended to the end instead.
    ''' </summary>
    Private Sub evCalcA()
        If TextBox2.Text = "" Then Exit Sub
        Dim Row As Integer = rowPos()
        ' rowPos is 1-based, while Lines is 0-based.
        Dim v As String = TextBox2.Lines(Row - 1)
        If Microsoft.VisualBasic.Left(v, 3) = ">>>" Then v = Mid(v, 4)
        v = Accept(v)
        If Row = TextBox2.Lines.Length Then 'Å²ÒİÄ×Úà(ŞÛ°-¯¸½°¼Ï
            Dim w As String = ev.EvalStr(v)
            TextBox2.AppendText(vbNewLine & w)
            TextBox2.AppendText(vbNewLine & ">>> ")
        Else
            TextBox2.AppendText(v)
        End If
        ' grpMode suppresses refocusing for a single call and is always cleared afterwards.
        If grpMode = False Then TextBox2.Focus()
        grpMode = False
    End Sub
    ''' <summary>
    ''' Returns the leading run of spaces and tabs of sS. For example, two spaces, a tab and then "x
    ''' = 1" gives the two spaces and the tab. Text with no indentation, or empty text, gives "".
    ''' </summary>
    Public Function getSpcAndTab(ByVal sS As String)
        'String¶°³ØºÀ°ÙµÀ°±²İîñÊ²Ìß¤Ì·­·®¶°³ÏÔºÀ°ÙµÀ°±°ÄŞ¤Á­ºÀ°Ù
        Dim spcAndTab, s As String
        spcAndTab = ""
        s = ""
        For i = 1 To Len(sS)
            s = Mid(sS, i, 1)
            If s = Space(1) Or s = vbTab Then
                spcAndTab = spcAndTab & s
            Else
                Exit For
            End If
        Next
        getSpcAndTab = spcAndTab
    End Function

    'Listear()À·½Îßİ½Ä×Üİ¸ŞÔ²İ¦½ÀŞÀÎŞ­³ÏÄŞ¯¸½Ê¸Û
    Public Sub AddListOut()
        ' Records TextBox2's text only if it differs from the entry at the cursor. cntListOut must
        ' index an existing entry.
        If exprListOut(cntListOut) <> TextBox2.Text Then
            exprListOut.Add(TextBox2.Text)
            If exprListOut.Count > MAXEXPRLIST Then
                ' The trim removes index 1, not 0, so the first entry is never removed here and
                ' the list stays at MAXEXPRLIST entries.
                exprListOut.RemoveAt(1)
            End If
            ' After a real add, the cursor points at the newest entry.
            cntListOut = exprListOut.Count - 1
        End If
    End Sub
    ''' <summary>
    ''' Same as AddListOut() but records strS instead of TextBox2's text.
    ''' </summary>
    Public Sub AddListOut(strS As String)
        If exprListOut(cntListOut) <> strS Then
            exprListOut.Add(strS)
            If exprListOut.Count > MAXEXPRLIST Then
                exprListOut.RemoveAt(1)
            End If
            cntListOut = exprListOut.Count - 1
        End If
    End Sub

    Private Sub AddListIn()
        Dim itm As String
        Dim strTrim As String '¶İ¸ŞİÜ×²Û°ÄŞ°ØÀ²İ
        ' The cursor is reset to the last entry even when nothing is added below.
        cntListIn = exprListIn.Count - 1
        If Trim(TextBox1.Text) = "" Then Exit Sub
        ' The input is compared, trimmed, with the most recent entry. Repeating the last input
        ' therefore adds nothing.
        itm = exprListIn.Last
        'last(exprListIn)=ÜŞ½Áª²ÃŞÚÏ²İ¶İ¸ŞİîñÊ½ÙÄŞ°ÚŞ°ÜÀ²İ
        strTrim = Trim(TextBox1.Text)
        If strTrim <> itm Then
            Dim idx As Integer
            ' An earlier entry equal to the trimmed text is removed, so re-entering it moves it to
            ' the end instead of duplicating it. The untrimmed text is what is stored.
            idx = exprListIn.IndexOf(strTrim)
            If idx <> -1 Then exprListIn.RemoveAt(idx)
            exprListIn.Add(TextBox1.Text)
            If exprListIn.Count > MAXEXPRLIST Then
                exprListIn.RemoveAt(1)
            End If
            cntListIn = exprListIn.Count - 1
        End If
    End Sub

    Private Sub PrevPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrevPToolStripMenuItem.Click, PrevToolStripButton.Click
        TextBox2.Focus()
        ' The current text is recorded first, so stepping back and then forward returns to it.
        AddListOut()
        If cntListOut > 0 Then
            cntListOut = cntListOut - 1
            ' strUndo keeps the text being overwritten.
            strUndo = TextBox2.Text
            TextBox2.Text = exprListOut(cntListOut)
            ' Select(0, 0) puts the caret at the start and clears any selection.
            TextBox2.Select(0, 0)
        End If
    End Sub

    Private Sub NextNToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextNToolStripMenuItem.Click, NextToolStripButton.Click
        TextBox2.Focus()
        AddListOut()
        ' Stops at the newest entry and does not wrap.
        If cntListOut < (exprListOut.Count - 1) Then
            cntListOut = cntListOut + 1
            strUndo = TextBox2.Text
            TextBox2.Text = exprListOut(cntListOut)
            TextBox2.Select(0, 0)
        End If
    End Sub
    Private Sub PrevInToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrevInToolStripMenuItem.Click
        PrevInputBox()
    End Sub
    Private Sub NextInToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NextInToolStripMenuItem.Click
        NextInputBox()
    End Sub

    ''' <summary>
    ''' Steps the input-box history back. The entry shown is one past the counter: with Count = 4
    ''' and cntListIn = 3, the counter becomes 2 and index 3 is shown. Because the counter never
    ''' goes below 0, Prev never shows index 0.
    ''' </summary>
    Private Sub PrevInputBox()
        TextBox1.Focus()

        If cntListIn > 0 Then
            cntListIn = cntListIn - 1
            TextBox1.Text = exprListIn(((cntListIn + 1) Mod exprListIn.Count))
            TextBox1.Select(0, 0)
        End If
    End Sub

    Private Sub NextInputBox()
        TextBox1.Focus()

        If cntListIn < (exprListIn.Count - 1) Then
            cntListIn = cntListIn + 1
            ' At the top of the range the Mod wraps. With Count = 4, cntListIn goes to 3 and index
            ' 4 Mod 4 = 0 is shown.
            TextBox1.Text = exprListIn(((cntListIn + 1) Mod exprListIn.Count))
            TextBox1.Select(0, 0)
        ElseIf cntListIn = (exprListIn.Count - 1) Then
            AddListIn()
            TextBox1.Clear()
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A right click on the output-history buttons steps the input history instead. A left click
    ''' raises Click, which steps the output history.
    ''' </summary>
    Private Sub PrevToolStripButton_MouseUp(sender As Object, e As MouseEventArgs) Handles PrevToolStripButton.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            PrevInputBox()
        End If
    End Sub

    Private Sub NextToolStripButton_MouseUp(sender As Object, e As MouseEventArgs) Handles NextToolStripButton.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            NextInputBox()
        End If
    End Sub
    ''' <summary>
    ''' EnCrypt returns "COMMAND" only when the file operation did not throw. Failures are reported
    ''' inside EnCrypt itself.
    ''' </summary>
    Private Sub EnCriptEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnCriptEToolStripMenuItem.Click
        If EnCrypt(TextBox1.Text.Trim) = "COMMAND" Then
            MsgBox("Success!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub DeCriptDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeCriptDToolStripMenuItem.Click
        If DeCrypt(TextBox1.Text.Trim) = "COMMAND" Then
            MsgBox("Success!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' The file path is TextBox2's text with an optional leading "@" removed, passed through
    ''' TrimCrLf and then Trim. The key is the trimmed TextBox1 text with a fixed suffix appended.
    ''' The result stays "ShellError" when no path remains or when Crypto.EncryptFile throws.
    ''' </summary>
    Private Function EnCrypt(ByVal strKey As String) As String
        'ÌĞÛÀ²Ê¯ÀİÌ§²¹ÙÄŞ°ÙÉÙ²ÁÊŞ¨ŞÙ¤ØÌÍâİÀŞ Î×°Ä-²ï³ÏÌßÀÊŞ¨ŞÙ¤ØÌÜ³¼ŞÙ¤Ä·
        Dim s As String
        s = TextBox2.Text
        EnCrypt = "ShellError"
        ' The same suffix is appended in DeCrypt, so both directions derive the same key from the
        ' same input.
        strKey &= "HirakeGoma!"
        If s.StartsWith("@") Then s = s.Substring(1)
        s = Trim(TrimCrLf(s))
        If s = vbNullString Then
            MsgBox("Error! : No FileName.", MsgBoxStyle.Exclamation)
            Exit Function
        End If
        Try
            Crypto.EncryptFile(s, strKey)
            EnCrypt = "COMMAND"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Mirrors EnCrypt, but also refuses a path that does not end in ".enc", compared
    ''' case-insensitively.
    ''' </summary>
    Private Function DeCrypt(ByVal strKey As String) As String
        'ÌĞÛÀ²Ê¯ÀİÌ§²¹ÙÄŞ°ÙÉÙ²ÁÊŞ¨ŞÙ¤ØÌÍâİÀŞ Î×°Ä-²ï³ÏÌßÀÊŞ¨ŞÙ¤ØÌÜ³¼ŞÙ¤Ä·
        Dim s As String
        s = TextBox2.Text
        DeCrypt = "ShellError"
        strKey &= "HirakeGoma!"
        If s.StartsWith("@") Then s = s.Substring(1)
        s = Trim(TrimCrLf(s))
        If s = vbNullString Then
            MsgBox("Error! : No FileName.", MsgBoxStyle.Exclamation)
            Exit Function
        End If
        ' The extension check happens before any file access, so a wrong name never reaches
        ' Crypto.DecryptFile.
        If s.ToLower.EndsWith(".enc") = False Then
            MsgBox("復号化するファイルの拡張子が間違っています.", MsgBoxStyle.Exclamation)
            Exit Function
        End If
        Try
            Crypto.DecryptFile(s, strKey)
            DeCrypt = "COMMAND"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Function
        End Try
    End Function
    Private Sub ReplaceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceToolStripMenuItem.Click
        ' "Replace({},{})" is 14 characters long and n = 5, so the caret lands at 9, between the
        ' first "{" and "}".
        SetStrings("Replace({},{})", 5)
    End Sub
    Private Sub StrConvToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StrConvToolStripMenuItem.Click
        ' "StrConv()" is 9 characters long and n = 1, so the caret lands at 8, inside the
        ' parentheses.
        SetStrings("StrConv()", 1)
    End Sub
    ''' <summary>
    ''' Tools insert items: the item's text, with the caret inside its first {} or ().
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click, _
        ToolStripMenuItem5.Click, ToolStripMenuItem6.Click, ToolStripMenuItem7.Click, ToolStripMenuItem8.Click, ToolStripMenuItem9.Click, _
        ToolStripMenuItem11.Click, ToolStripMenuItem12.Click, ToolStripMenuItem13.Click, EvalfToolStripMenuItem.Click, _
        ΣToolStripMenuItem.Click, ΣToolStripMenuItem1.Click, ΠToolStripMenuItem.Click, ΠToolStripMenuItem1.Click, _
        ΕToolStripMenuItem.Click, ΜToolStripMenuItem.Click
        ' InStr is 1-based, so Len(s) - i puts the caret right after the opening bracket. For
        ' example, with "F({})", i = 3 and n = 2, so the caret sits between "{" and "}". Without
        ' "{}" or "()", i = Len(s) and the caret ends after the inserted text.
        Dim s As String = CType(sender, ToolStripMenuItem).Text
        Dim i As Integer = InStr(s, "{}")
        If i = 0 Then i = InStr(s, "()")
        If i = 0 Then i = Len(s)
        SetStrings(s, Len(s) - i)
    End Sub
    Private Sub CutXToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CutXToolStripMenuItem.Click, CutToolStripButton.Click
        ' txtB names whichever box the edit commands currently target. Cut does nothing without a
        ' selection.
        If txtB.SelectionLength > 0 Then
            txtB.Cut()
            txtB.Focus()
        End If
        setFocus()
    End Sub
    Private Sub CopyCToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyCToolStripMenuItem.Click, CopyToolStripButton.Click
        If txtB.SelectionLength > 0 Then
            ' The previous find text moves to strReplace and the copied text becomes strFind, so
            ' the Replace dialog opens prefilled with the last two copies.
            strReplace = strFind
            strFind = GetStrings()
            txtB.Copy()
            txtB.Focus()
            ' Collapses the selection to its end after copying.
            txtB.SelectionStart += txtB.SelectionLength
            txtB.SelectionLength = 0
        End If
        setFocus()
    End Sub
    Private Sub PasteToolStripButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PasteToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Clipboard.ContainsText() Then
            ' A right click inserts the clipboard text, after TrimCrLf, in place of the selection,
            ' with the caret after it.
            SetStrings(TrimCrLf(Clipboard.GetText()), 0)
        End If
    End Sub
    Private Sub PasteVToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteVToolStripMenuItem.Click, PasteToolStripButton.Click
        If Clipboard.ContainsText() Then
            txtB.Paste()
            txtB.Focus()
        Else
            txtB.Focus()
        End If
        setFocus()
    End Sub
    ''' <summary>
    ''' Leaves focus on the box whose name matches txtB, after first passing through the other box.
    ''' Any txtB not named "TextBox1" ends with TextBox2 focused.
    ''' </summary>
    Private Sub setFocus()
        If txtB.Name = "TextBox1" Then
            TextBox2.Focus()
            TextBox1.Focus()
        Else
            TextBox1.Focus()
            TextBox2.Focus()
        End If
    End Sub
    Private Sub ReplaceRToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceRToolStripMenuItem.Click
        Dim s As String
        Dim dlgReplace As New ReplaceDialog()
        ' Only the selected text is searched and replaced. With no selection, s is empty and
        ' nothing changes.
        s = GetStrings()
        dlgReplace.strFind = strFind
        dlgReplace.strReplace = strReplace
        If dlgReplace.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFind = dlgReplace.strFind
            strReplace = dlgReplace.strReplace
            'find½ÉİÀ²ïéØíÄŞ°ÙÊ·ŞİÄŞ°ÙÊ­³İÇÊŞ¨ŞÙ¤ØÙÄŞ°Ù¤ØÄŞ´³»²İÃİÊŞ¾ï³²İ¼ŞÁİÄŞ°ÙÂ Â Â î
            If strFind.Length = 0 Then GoTo EXIT_REPLACE
            s = s.Replace(strFind, strReplace)
            ' The replaced text overwrites the selection, and the caret ends after it.
            SetStrings(s, 0)
            txtB.ScrollToCaret()
        End If
EXIT_REPLACE:
    End Sub

    Function GetStrings() As String
        Return txtB.SelectedText
    End Function
    ''' <summary>
    ''' Puts strS in place of txtB's selection; the caret ends n characters before the end of strS.
    ''' </summary>
    Public Sub SetStrings(ByVal strS As String, ByVal n As Integer)
        ' The start is read first because assigning SelectedText moves the caret.
        Dim i As Integer = txtB.SelectionStart
        txtB.SelectedText = strS
        txtB.Focus()
        txtB.Select(i + Len(strS) - n, 0)
    End Sub
    '±ÄŞÙ¶°³¶İ¸ŞİÆİÍŞ³É×ÌÞ½ÙÉÙ·¶
    Private Sub StrConvHToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StrConvHToolStripMenuItem.Click
        Dim dlgStrConv As New StrConvDialog()
        Dim i As Integer
        Dim s As String
        i = 0
        s = GetStrings()
        If (dlgStrConv.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            i = dlgStrConv.intN
            ' A dialog value of 0 means no conversion, so the selection is left as is.
            If i = 0 Then Exit Sub
            ' intN is passed straight to StrConv as its conversion flags.
            s = StrConv(s, i)
            SetStrings(s, 0)
            txtB.ScrollToCaret()
        End If
    End Sub
    Private Sub SetTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetTToolStripMenuItem.Click, SettingsPToolStripMenuItem.Click
        Dim x, y, wx, wy, ans As Integer
        Dim dlg As SettingsDialog
        wx = Me.Size.Width
        wy = Me.Size.Height
        x = Me.Location.X
        y = Me.Location.Y
        dlg = New SettingsDialog
        ' Button1 is shown only when the dialog is opened from SettingsPToolStripMenuItem. The
        ' name is read late-bound from sender.
        If sender.name = "SettingsPToolStripMenuItem" Then
            dlg.Button1.Visible = True
        End If
        '====== ÀÞºÀ°ÙÀÈÏ¸Ş İºİµ Å²ÒÀï³Ä·
        dlg.intAngleMode = angleMode
        dlg.intComma = ev.ansMode
        dlg.intScale = ev.divScale
        dlg.dblTax = ev.tax
        dlg.intWidth = wx
        dlg.intHeight = wy
        dlg.intAlignR = ev.alignR
        dlg.intAppend = appendMode
        ans = dlg.ShowDialog()
        ' Every result other than Cancel, including Yes, applies the dialog's values.
        If ans <> Windows.Forms.DialogResult.Cancel Then
            angleMode = dlg.intAngleMode
            ' Both the form's angleMode and ev.AngleMode are updated so they stay in step.
            ev.AngleMode = angleMode
            ev.ansMode = dlg.intComma
            ' The scale is clamped to the range 0..ev.maxScale. If maxScale were 30, an entry of
            ' 50 becomes 30 and -2 becomes 0.
            ev.divScale = Math.Max(0, Math.Min(dlg.intScale, ev.maxScale))
            ev.tax = dlg.dblTax
            wx = dlg.intWidth
            wy = dlg.intHeight
            ev.alignR = dlg.intAlignR
            appendMode = dlg.intAppend
            Me.Size = New System.Drawing.Size(wx, wy)
            DispAngleMode(ev.AngleMode)
            DispAnsMode(ev.ansMode)
        End If
        ' Yes also offers to write the settings to disk, after a confirmation.
        If ans = Windows.Forms.DialogResult.Yes Then
            ans = MsgBox("Sure ? ", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "EvalCalc : Save Settings")
            If ans = MsgBoxResult.Ok Then SaveInitFile()
        End If

    End Sub
    Private Sub SaveSToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SaveSToolStripMenuItem1.Click
        If MsgBox("Sure ? ", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "EvalCalc : Save Settings") = MsgBoxResult.Ok Then SaveInitFile()
    End Sub
    Private Sub FontFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FontFToolStripMenuItem.Click
        ' The dialog starts from TextBox2's font, and both boxes then share the chosen font.
        FontDialog1.Font = TextBox2.Font
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Font = FontDialog1.Font
            TextBox2.Font = FontDialog1.Font
        End If
    End Sub
    Private Sub PasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasswordToolStripMenuItem.Click
        Dim input As String = InputBox("Password", "EvalCalc : Password", passWord)
        ' InputBox returns "" on Cancel, so both a cancel and an empty entry keep the old
        ' password.
        If input <> "" Then passWord = input '' Escキー　又は 文字列0
    End Sub
    Private Sub Tab4ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab4ToolStripMenuItem.Click
        '¾¼ÚÀ³½²İÀİÉÙï³°Ù¼Ş¼ÏÄŞ²Ä¤Ì¿½¾²İ
        SetStrings(Space(4), 0)
    End Sub

    Private Sub TabTToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabTToolStripMenuItem.Click
        '¾¼ÚÀ³½²İÀİÉÙï³°Ù¼Ş¼ÏÄŞ²Ä¤Ì¿½¾²İ
        SetStrings(vbTab, 0)
    End Sub
    ''' <summary>
    ''' Shows a new frmRef with txtB's selection, or with all of TextBox2 when nothing is selected.
    ''' </summary>
    Private Sub RefToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefToolStripButton.Click, RefFToolStripMenuItem.Click
        Dim s As String
        s = ""
        Dim frmRef As New frmRef
        If txtB.SelectionLength = 0 Then
            s = TextBox2.Text
        Else
            s = GetStrings()
        End If
        frmRef.TextBox1.Text = s
        frmRef.Show()
    End Sub
    ''' <summary>
    ''' Appends the whole output history, joined with no separators, to strLogTmp and writes it to
    ''' EcLogTmp.txt only when something remains. AddListOut runs first, so the final contents of
    ''' TextBox2 are included.
    ''' </summary>
    Private Sub SaveLogTmp()
        Dim s As String
        Dim i As Integer
        s = strLogTmp
        AddListOut()
        For i = 0 To exprListOut.Count - 1
            s &= exprListOut(i)
        Next
        If s <> "" Then myFileSave("EcLogTmp.txt", s)
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then Button8_Click(sender, e) '' Run　F5
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The output log is written every time the form closes.
        SaveLogTmp()
    End Sub

    Private Sub ScreenKeyBoadSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScreenKeyBoadSToolStripMenuItem.Click, SKeyboardToolStripButton.Click
        ShowScrKeyBoard()
    End Sub

    ''' <summary>
    ''' A right click starts the system on-screen keyboard instead of the form's own one.
    ''' </summary>
    Private Sub ScreenKeyBoadSToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ScreenKeyBoadSToolStripMenuItem.MouseDown, SKeyboardToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As New System.Diagnostics.Process
            p.StartInfo.FileName = "osk.exe"
            p.Start()
        End If
    End Sub

    Private Sub CopyToolStripButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CopyToolStripButton.MouseDown, Button9.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MyCopy()
        End If
    End Sub
    Private Sub PaintPToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPToolStripMenuItem.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As New System.Diagnostics.Process
            p.StartInfo.FileName = "SnippingTool.exe"
            p.Start()
        End If
    End Sub

    Private Sub UBasicUToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UBasicUToolStripMenuItem.Click
        TextBox1.Focus()
        ' Prefixes "UB@ " to the input and puts the caret at the end.
        TextBox1.Text = "UB@ " & TextBox1.Text
        TextBox1.Select(Len(TextBox1.Text), 0)
        TextBox2.Focus()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' On a right click, an input of just "@" treats TextBox2 as an HTML fragment. The pre tags are
    ''' removed, br becomes a newline and the escaped angle brackets are restored. Otherwise only
    ''' txtB's selection is passed on, and only a selection triggers frmRef.evCalc.
    ''' </summary>
    Private Sub RefToolStripButton_MouseUp(sender As Object, e As MouseEventArgs) Handles RefToolStripButton.MouseUp, RefFToolStripMenuItem.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim s As String
            s = ""
            Dim selLength As Boolean = False
            Dim frmRef As New frmRef
            If Trim(TextBox1.Text) = "@" Then
                s = TextBox2.Text
                ' Tags are stripped before the entities are unescaped, so an escaped "<pre>" in
                ' the text survives as literal text.
                s = s.Replace("<pre>", "").Replace("</pre>", "")
                s = s.Replace("<br />", vbNewLine)
                s = s.Replace("&lt;", "<").Replace("&gt;", ">")
                frmRef.TextBox1.Text = s
            Else
                If txtB.SelectionLength <> 0 Then
                    s = GetStrings()
                    selLength = True
                    frmRef.TextBox1.Text = s
                End If
            End If
            frmRef.Show()
            If selLength Then
                frmRef.evCalc()
            End If
        End If
    End Sub


    Private Sub CutToolStripButton_MouseDown(sender As Object, e As MouseEventArgs) Handles CutToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click on Cut empties the clipboard.
            My.Computer.Clipboard.Clear()
        End If
    End Sub

    Private Sub OpenOToolStripMenuItem_MouseDown(sender As Object, e As MouseEventArgs) Handles OpenToolStripButton.MouseDown, OpenOToolStripMenuItem.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                mySelectedPath = FolderBrowserDialog1.SelectedPath
            Else
                Dim iAns As Integer
                ' OkCancel (1) plus AbortRetryIgnore (2) gives style 3, which is YesNoCancel. That
                ' is why Yes and No are tested. Yes picks the startup folder, No clears the path
                ' and Cancel leaves it unchanged.
                iAns = MsgBox("Sure ? ", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Select StartUpPath ")
                If iAns = MsgBoxResult.Yes Then
                    mySelectedPath = Application.StartupPath
                ElseIf iAns = MsgBoxResult.No Then
                    mySelectedPath = ""
                End If
                TextBox1.Focus()
            End If
        End If
    End Sub

    Private Sub SaveSToolStripMenuItem_MouseDown(sender As Object, e As MouseEventArgs) Handles SaveToolStripButton.MouseDown, SaveSToolStripMenuItem.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click on Save clears the chosen folder.
            mySelectedPath = ""
            TextBox1.Focus()
        End If
    End Sub
    Private Sub CalcCToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalcCToolStripMenuItem.Click
        Dim kb As New ScrKeyBoard
        ' Setting Owner ties the keyboard window to this form.
        kb.Owner = Me
        kb.Show()
    End Sub
    Private Sub CalcCToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CalcCToolStripMenuItem.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim MyProcess As New Process
            MyProcess.StartInfo.FileName = "wxMaxima.lnk "
            Try
                MyProcess.Start()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    Private Sub AboutAToolStripMenuItem1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AboutToolStripButton.MouseDown, AboutAToolStripMenuItem1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim s As String
            s = TextBox2.Text
            Dim newBrowser As New MyBrowser
            If Trim(TextBox1.Text) = "@" Then
                ' An input of just "@" suppresses script error dialogs for this browser.
                newBrowser.WebBrowser1.ScriptErrorsSuppressed = True
            End If
            ' TextBox2's text is handed to the browser as the document.
            newBrowser.OpenDocument(s)
        End If
    End Sub

    Private Sub FindFToolStripMenuItem1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FindToolStripButton.MouseDown, FindFToolStripMenuItem1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' An input of just "@" reports the caret's row and column. Otherwise the input box
            ' holds a 1-based line number to jump to.
            If Trim(TextBox1.Text) = "@" Then
                MsgBox(rowPos() & ": " & colPos())
            Else
                Dim i, iRow, lineCount, Count As Integer
                Count = 0
                ' Val reads the leading number, so "12abc" gives 12 and text with no digits gives
                ' 0, which is out of range.
                iRow = CInt(Val(TextBox1.Text))
                lineCount = TextBox2.Lines.Length
                TextBox2.Focus()
                If iRow < 1 Or iRow > lineCount Then
                    MsgBox("入力ボックスの指定行が不適. ", MsgBoxStyle.Exclamation)
                    TextBox1.Focus()
                    Exit Sub
                End If
                For i = 0 To lineCount - 1
                    If i = iRow - 1 Then Exit For
                    Count = Count + Len(TextBox2.Lines(i)) + 2
                Next
                TextBox2.Select(Count, 0)
                TextBox2.ScrollToCaret()
            End If
        End If
    End Sub

    Private Sub ReadMeRToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReadMeRToolStripMenuItem.MouseDown, HelpToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' The path is relative, so it resolves against the current directory and opens
                ' with the file's associated program.
                Process.Start("ReadMe.txt")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Public Function getStartupPath() As String
        Dim s As String
        s = Application.StartupPath
        ' Guarantees a trailing backslash, so a file name can be appended directly.
        If s.EndsWith("\") = False Then s &= "\"
        Return s
    End Function
    Private Sub NPlaceToolStripButton_MouseDown(sender As Object, e As MouseEventArgs) Handles NPlaceToolStripButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim frmCalen = New CalendarDialog()
            frmCalen.Show()
        End If

    End Sub
    Private Sub SizeSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SizeSToolStripMenuItem.Click
        Me.Size = New Size(stWidth, stHeight)
    End Sub

    Private Sub StartingSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartingSizeToolStripMenuItem.Click
        stWidth = Me.Width
        stHeight = Me.Height
    End Sub

    ''' <summary>
    ''' 640×480, 640×200, 360×200: the item's text is the starting size, which the window takes.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click, ToolStripMenuItem10.Click, ToolStripMenuItem3.Click
        ' The menu text is split on "×". For example, "640×480" gives width 640 and height 480,
        ' converted implicitly from strings.
        Dim wh() As String = Split(CType(sender, ToolStripMenuItem).Text, "×")
        stWidth = wh(0)
        stHeight = wh(1)
        Me.Size = New Size(stWidth, stHeight)
    End Sub

    Private Sub SizeSToolStripMenuItem_MouseDown(sender As Object, e As MouseEventArgs) Handles SizeSToolStripMenuItem.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click on Size toggles word wrap in TextBox2.
            TextBox2.WordWrap = Not TextBox2.WordWrap
        End If
    End Sub
    Private Sub RunAssociations()
        Dim p As Process
        Dim strFileName As String
        Dim intAdd As Integer
        Dim intId1, intId2 As Integer
        Dim strAP, strEXE, strComline, strWork As String
        ' Nothing runs for an empty box or for text starting with ">", such as prompt output.
        If TextBox2.Text = "" Or Microsoft.VisualBasic.Left(TextBox2.Text, 1) = ">" Then Exit Sub
        strFileName = Trim(TextBox1.Text)
        If Microsoft.VisualBasic.Left(strFileName, 3) = "..@" Then strFileName = "..py" & Mid(strFileName, 4)
        If Microsoft.VisualBasic.Left(strFileName, 2) = ".@" Then strFileName = ".py" & Mid(strFileName, 3)
        If Microsoft.VisualBasic.Left(strFileName, 3) = "..\" Then strFileName = "..rb" & Mid(strFileName, 4)
        If Microsoft.VisualBasic.Left(strFileName, 2) = ".\" Then strFileName = ".rb" & Mid(strFileName, 3)
        If Microsoft.VisualBasic.Left(strFileName, 3) = "..!" Then strFileName = "..pl" & Mid(strFileName, 4)
        If Microsoft.VisualBasic.Left(strFileName, 2) = ".!" Then strFileName = ".pl" & Mid(strFileName, 3)
        If Microsoft.VisualBasic.Left(strFileName, 1) <> "." Then Exit Sub
        p = New Process
        intAdd = 0
        intId1 = 0
        strAP = ""
        strWork = ""
        strEXE = ""
        If Microsoft.VisualBasic.Left(strFileName, 2) = ".." Then intAdd = 1
        ' Skips the one or two leading dots. The whole remainder, command included, is lowercased.
        strAP = Mid(strFileName, 2 + intAdd).ToLower
        '¼ŞÚ²¹Ù¤Ì»Û½ÉÀŞÃ"wsh"¤ÌÛÛ¾°Ù-¯Àß°ÄŞ°Ù¤ØºÏ°Ù¤Ì»°ÄŞÙÀİ
        strComline = ";"
        intId2 = InStr(strAP, strComline)
        If intId2 <> 0 Then
            ' InStr is 1-based, so Substring(intId2) starts just after the ";". For "py;x", that
            ' gives "x" and the extension "py".
            strWork = strAP.Substring(intId2 + Len(strComline) - 1).Trim
            strAP = strAP.Substring(0, intId2 - 1).Trim
        End If
        ' An extension longer than 5 characters is rejected before anything is written.
        If Len(strAP) > 5 Then
            MsgBox("拡張子が不適です. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        strFileName = "EcTmp." & strAP
        If strWork = "" Then
            strEXE = strFileName
        ElseIf Microsoft.VisualBasic.Left(strWork, 1) = "@" Then
            strEXE = Mid(strWork, 2)
            ' A bare "@", or any "@" after "..", goes through the batch file. A named program with
            ' a single dot is started directly.
            If intAdd = 0 And strEXE <> "" Then
                intAdd = 2
            Else
                intAdd = 1
            End If
        Else
            intId1 = InStr(strWork, "$0")
            If intId1 = 0 Then
                ' Without "$0", the file name goes before the command text.
                strEXE = strFileName & Space(1) & strWork
            Else
                strEXE = strWork.Replace("$0", strFileName)
            End If
        End If
        ' "$$" is reduced to "$" after the "$0" substitution, so it gives a literal dollar sign.
        If InStr(strEXE, "$$") <> 0 Then
            strEXE = strEXE.Replace("$$", "$")
        End If
        Select Case intAdd
            ' With a single dot, only the saved file is started. strEXE matters only in cases 1
            ' and 2.
            Case 0
                p.StartInfo.FileName = strFileName
            Case 1
                With p.StartInfo
                    .FileName = "EcChild.bat"
                    .Arguments = strEXE
                End With
                ' The batch file is prepared before the temporary file is written and the process
                ' starts.
                MakeEcChildBat()
            Case 2
                p.StartInfo.FileName = strEXE
        End Select

        Try
            ' The file is written before Start so the program sees the current text. Disposing the
            ' Process object in Finally does not stop the started program.
            myFileSave2(strFileName, TextBox2.Text)
            p.Start()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        Finally
            p.Dispose()
        End Try
    End Sub
End Class
