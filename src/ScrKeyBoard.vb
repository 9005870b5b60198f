Public Class ScrKeyBoard
    ''' <summary>
    ''' Evaluator used only by CalcToolStripButton_Click, which hands it the prepared input text
    ''' through EvalStr.
    ''' </summary>
    Dim ev As New clsEvalCalc(1)
    ''' <summary>
    ''' Destination selector read by SetStringsOwner: 0 sends text to Form1, 1 sends it to the owner
    ''' cast as frmRef. Load only ever assigns 0 or 1.
    ''' </summary>
    Dim intOwn As Integer
    ''' <summary>
    ''' Row of keyList currently shown on the buttons. ChangeKeys flips it between 0 and 1 through
    ''' its ByRef parameter, and right-click reads the other row.
    ''' </summary>
    Dim intKeyList As Integer = 0
    ''' <summary>
    ''' Shared two-row key table indexed as (row, button TabIndex). Each of the 90 columns gives the
    ''' label of one button in GroupBox1 for the plain row (0) and the alternate row (1).
    ''' </summary>
    Public Shared keyList As String(,) = New String(1, 89) {}

    ''' <summary>
    ''' History cap. When the list grows past 101 entries, AddListIn drops index 1, so the empty
    ''' seed at index 0 is never removed.
    ''' </summary>
    Const MAXEXPRLIST As Integer = 101
    ''' <summary>
    ''' Input history with no duplicates. Index 0 holds the empty string added on Load, and newest
    ''' entries go at the end.
    ''' </summary>
    Dim exprListIn As New List(Of String)
    ''' <summary>
    ''' History cursor used by PrevInputBox and NextInputBox. Adding or clearing resets it to the
    ''' last index.
    ''' </summary>
    Dim cntListIn As Integer = 0

    ''' <summary>
    ''' Fills both rows once per type. Columns 84 to 89 are identical in both rows, so the command
    ''' keys keep their meaning after a SHIFT toggle. Two-character labels such as "()" are inserted
    ''' as pairs with the caret placed between them.
    ''' </summary>
    Shared Sub New()
        keyList(0, 0) = "+"
        keyList(0, 1) = "-"
        keyList(0, 2) = "*"
        keyList(0, 3) = "/"
        keyList(0, 4) = "^"
        keyList(0, 5) = "="
        keyList(0, 6) = "<"
        keyList(0, 7) = ">"
        keyList(0, 8) = "\"
        keyList(0, 9) = "()"
        keyList(0, 10) = "{}"
        keyList(0, 11) = "[]"
        keyList(0, 12) = "1"
        keyList(0, 13) = "2"
        keyList(0, 14) = "3"
        keyList(0, 15) = "4"
        keyList(0, 16) = "5"
        keyList(0, 17) = "6"
        keyList(0, 18) = "7"
        keyList(0, 19) = "8"
        keyList(0, 20) = "9"
        keyList(0, 21) = "0"
        keyList(0, 22) = ","
        keyList(0, 23) = "."
        keyList(0, 24) = "∫"
        keyList(0, 25) = "√"
        keyList(0, 26) = "Σ"
        keyList(0, 27) = "π"
        keyList(0, 28) = "Δ"
        keyList(0, 29) = "∂"
        keyList(0, 30) = "ε"
        keyList(0, 31) = "μ"
        keyList(0, 32) = "θ"
        keyList(0, 33) = "∞"
        keyList(0, 34) = ";"
        keyList(0, 35) = ":"
        keyList(0, 36) = "@"
        keyList(0, 37) = "a"
        keyList(0, 38) = "b"
        keyList(0, 39) = "c"
        keyList(0, 40) = "d"
        keyList(0, 41) = "e"
        keyList(0, 42) = "f"
        keyList(0, 43) = "g"
        keyList(0, 44) = "h"
        keyList(0, 45) = "i"
        keyList(0, 46) = "j"
        keyList(0, 47) = "k"
        keyList(0, 48) = "l"
        keyList(0, 49) = "m"
        keyList(0, 50) = "n"
        keyList(0, 51) = "o"
        keyList(0, 52) = "p"
        keyList(0, 53) = "q"
        keyList(0, 54) = "r"
        keyList(0, 55) = "s"
        keyList(0, 56) = "t"
        keyList(0, 57) = "u"
        keyList(0, 58) = "v"
        keyList(0, 59) = "w"
        keyList(0, 60) = "x"
        keyList(0, 61) = "y"
        keyList(0, 62) = "z"
        keyList(0, 63) = "!"
        keyList(0, 64) = Chr(34) '"
        keyList(0, 65) = "#"
        keyList(0, 66) = "$"
        keyList(0, 67) = "%"
        keyList(0, 68) = "＆"
        keyList(0, 69) = "'"
        keyList(0, 70) = "↑"
        keyList(0, 71) = "□"
        keyList(0, 72) = "α"
        keyList(0, 73) = "β"
        keyList(0, 74) = "γ"
        keyList(0, 75) = "∀"
        keyList(0, 76) = "∈"
        keyList(0, 77) = "⊂"
        keyList(0, 78) = "⊆"
        keyList(0, 79) = "?"
        keyList(0, 80) = "_"
        keyList(0, 81) = "←"
        keyList(0, 82) = "↓"
        keyList(0, 83) = "→"
        keyList(0, 84) = "SPC"
        keyList(0, 85) = "TAB"
        keyList(0, 86) = "BS"
        keyList(0, 87) = "DEL"
        keyList(0, 88) = "SHIFT"
        keyList(0, 89) = "←┘"

        keyList(1, 0) = "￢"
        keyList(1, 1) = "±"
        keyList(1, 2) = "×"
        keyList(1, 3) = "÷"
        keyList(1, 4) = "~"
        keyList(1, 5) = "≠"
        keyList(1, 6) = "≦"
        keyList(1, 7) = "≧"
        keyList(1, 8) = "≒"
        keyList(1, 9) = "("
        keyList(1, 10) = ")"
        keyList(1, 11) = "｢｣"
        keyList(1, 12) = "１"
        keyList(1, 13) = "２"
        keyList(1, 14) = "３"
        keyList(1, 15) = "４"
        keyList(1, 16) = "５"
        keyList(1, 17) = "６"
        keyList(1, 18) = "７"
        keyList(1, 19) = "８"
        keyList(1, 20) = "９"
        keyList(1, 21) = "０"
        keyList(1, 22) = "⇒"
        keyList(1, 23) = "⇔"
        keyList(1, 24) = "∬"
        keyList(1, 25) = "⌒"
        keyList(1, 26) = "σ"
        keyList(1, 27) = "Π"
        keyList(1, 28) = "δ"
        keyList(1, 29) = "∇"
        keyList(1, 30) = "∴"
        keyList(1, 31) = "∵"
        keyList(1, 32) = "φ"
        keyList(1, 33) = "∝"
        keyList(1, 34) = "∽"
        keyList(1, 35) = "≡"
        keyList(1, 36) = "`"
        keyList(1, 37) = "A"
        keyList(1, 38) = "B"
        keyList(1, 39) = "C"
        keyList(1, 40) = "D"
        keyList(1, 41) = "E"
        keyList(1, 42) = "F"
        keyList(1, 43) = "G"
        keyList(1, 44) = "H"
        keyList(1, 45) = "I"
        keyList(1, 46) = "J"
        keyList(1, 47) = "K"
        keyList(1, 48) = "L"
        keyList(1, 49) = "M"
        keyList(1, 50) = "N"
        keyList(1, 51) = "O"
        keyList(1, 52) = "P"
        keyList(1, 53) = "Q"
        keyList(1, 54) = "R"
        keyList(1, 55) = "S"
        keyList(1, 56) = "T"
        keyList(1, 57) = "U"
        keyList(1, 58) = "V"
        keyList(1, 59) = "W"
        keyList(1, 60) = "X"
        keyList(1, 61) = "Y"
        keyList(1, 62) = "Z"
        keyList(1, 63) = "|"
        keyList(1, 64) = "ﾞ"
        keyList(1, 65) = "∧"
        keyList(1, 66) = "∨"
        keyList(1, 67) = "∩"
        keyList(1, 68) = "∪"
        keyList(1, 69) = "ﾟ"
        keyList(1, 70) = "●"
        keyList(1, 71) = "○"
        keyList(1, 72) = "∠"
        keyList(1, 73) = "⊥"
        keyList(1, 74) = "Γ"
        keyList(1, 75) = "∃"
        keyList(1, 76) = "∋"
        keyList(1, 77) = "⊃"
        keyList(1, 78) = "⊇"
        keyList(1, 79) = "･"
        keyList(1, 80) = "～"
        keyList(1, 81) = "°"
        keyList(1, 82) = "′"
        keyList(1, 83) = "″"
        keyList(1, 84) = "SPC"
        keyList(1, 85) = "TAB"
        keyList(1, 86) = "BS"
        keyList(1, 87) = "DEL"
        keyList(1, 88) = "SHIFT"
        keyList(1, 89) = "←┘"

    End Sub

    ''' <summary>
    ''' Expects the form to be shown with an Owner, because Owner.Name is read here. The handlers
    ''' must be attached after the buttons exist in GroupBox1.
    ''' </summary>
    Private Sub ScrKeyBoard_Load(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every button in the group shares the same two handlers. Click identifies a key by its
        ' current Text, and right-click identifies it by TabIndex.
        For Each ctrl As Control In GroupBox1.Controls
            If TypeOf ctrl Is Button Then
                AddHandler CType(ctrl, Button).Click, AddressOf Buttons_Click
                AddHandler CType(ctrl, Button).MouseUp, AddressOf Buttons_MouseUp
                ctrl.Cursor = Cursors.Hand
            End If
        Next
        ' まず、buttonを作成後、イベントハンドラを追加します

        TextBox1.Focus()
        TextBox1.Select(0, 0)

        ' Chooses where SetStringsOwner delivers text. Any owner not taking the first branch is
        ' later cast to frmRef.
        If Owner.Name Is "Form1" Then
            intOwn = 0
        Else
            intOwn = 1
        End If
        ' Seeds the history with an empty entry, which leaves cntListIn at 0.
        exprListIn.Add("")
        cntListIn = exprListIn.Count - 1

        Button1.Cursor = Cursors.Hand
        ' ハンドカーソル  
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Left-click inserts the label currently shown. BS, DEL and Enter are sent as keystrokes after
    ''' focusing TextBox1, so the edit lands in this form's input box.
    ''' </summary>
    Private Sub Buttons_Click(ByVal sender As Object, _
                                 ByVal e As System.EventArgs)
        Dim btn As Button
        Dim str As String
        Dim m As Integer

        btn = DirectCast(sender, Button)
        str = btn.Text
        m = 0
        Select Case str
            Case "SPC"
                SetStrings1(Space(1), 0)
            Case "TAB"
                SetStrings1(vbTab, 0)
            Case "BS"
                TextBox1.Focus()
                My.Computer.Keyboard.SendKeys("{BS}", True)
            Case "DEL"
                TextBox1.Focus()
                My.Computer.Keyboard.SendKeys("{DEL}", True)
            Case "SHIFT"
                TextBox1.Focus()
                ChangeKeys(intKeyList, GroupBox1)
            ' Several spellings of Enter are accepted, although keyList itself only uses "←┘".
            Case "CR", "ENTER", "←┘", "◂┘", "◀┘", "↵", "⏎"
                TextBox1.Focus()
                My.Computer.Keyboard.SendKeys("{ENTER}", True)
            Case Else
                ' The full-width ampersand shown on the key is inserted as an ASCII "&".
                If str = "＆" Then str = "&"
                ' For two-character pairs, m=1 moves the caret back by one. For example, "{}"
                ' inserted at position 5 leaves the caret at 5+2-1=6, between the braces. Longer
                ' command labels are matched earlier, so they never reach here.
                If Len(str) = 2 Then
                    m = 1
                End If
                SetStrings1(str, m)
        End Select
    End Sub
    ''' <summary>
    ''' Right-click inserts the key from the row not currently shown. With row 0 displayed,
    ''' right-clicking "+" (column 0) inserts "￢". SPC inserts a full-width space and TAB inserts
    ''' four spaces. BS and SHIFT do nothing, and DEL archives and clears the input.
    ''' </summary>
    Private Sub Buttons_MouseUp(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Right Then
            Dim m As Integer = 0
            Dim str As String = keyList(intKeyList Xor 1, sender.tabindex)
            Select Case str
                Case "SPC"
                    SetStrings1(StrConv(Space(1), vbWide), 0)
                Case "TAB"
                    SetStrings1(Space(4), 0)
                Case "BS"
                Case "CLS"
                Case "SHIFT"
                Case "DEL"
                    ClsIn()
                ' Right-click Enter sends two carriage returns when the owner is Form1 and its
                ' active control is TextBox1, and a single ENTER otherwise. It then archives and
                ' clears the input.
                Case "CR", "ENTER", "←┘", "◂┘", "◀┘", "↵", "⏎"
                    TextBox1.Focus()
                    If intOwn = 0 AndAlso Form1.ActiveControl.Name = "TextBox1" Then
                        Form1.TextBox1.SelectionLength = 0
                        My.Computer.Keyboard.SendKeys(vbCr & vbCr, True)
                    Else
                        My.Computer.Keyboard.SendKeys("{ENTER}", True)
                    End If
                    ClsIn()
                Case Else
                    If str = "＆" Then str = "&"
                    If Len(str) = 2 Then
                        m = 1
                    End If
                    SetStrings1(str, m)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Saves the current text to history, empties the box and points the cursor at the newest
    ''' entry.
    ''' </summary>
    Private Sub ClsIn()
        AddListIn()
        TextBox1.Clear()
        TextBox1.Focus()
        cntListIn = exprListIn.Count - 1
    End Sub

    ''' <summary>
    ''' Inserts strS at the caret. An existing selection is removed first with Cut, which also
    ''' places it on the clipboard. The caret ends at i+len-n, and an empty strS changes nothing.
    ''' </summary>
    Sub SetStrings1(ByVal strS As String, ByVal n As Integer)
        Dim i As Integer
        Dim tb As TextBox
        tb = TextBox1
        ' Captured before the Cut. SelectionStart is the start of the selection, so the insertion
        ' lands where the removed text began.
        i = tb.SelectionStart
        If strS <> "" Then
            If tb.SelectionLength <> 0 Then
                tb.Cut()
            End If
            tb.Text = tb.Text.Insert(i, strS)
            tb.Focus()
            tb.Select(i + Len(strS) - n, 0)
        End If
    End Sub

    ''' <summary>
    ''' Sends only the selection to the owner when one exists, and the whole text otherwise. The
    ''' input box is left unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, EnterToolStripButton.Click
        Dim str As String = ""
        If TextBox1.SelectionLength = 0 Then
            str = TextBox1.Text
        Else
            str = GetStrings()
        End If
        SetStringsOwner(str, 0)
    End Sub
    ''' <summary>
    ''' Right-button press sends the whole text regardless of selection, then archives and clears
    ''' it.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal sender As Object, _
                         ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown, EnterToolStripButton.MouseDown
        If e.Button = MouseButtons.Right Then
            SetStringsOwner(TextBox1.Text, 0)
            ClsIn()
        End If
    End Sub
    ''' <summary>
    ''' Returns exactly the selected characters, starting at SelectionStart.
    ''' </summary>
    Private Function GetStrings() As String
        Dim p As Integer = TextBox1.SelectionStart
        Dim n As Integer = TextBox1.SelectionLength
        Return TextBox1.Text.Substring(p, n)
    End Function
    ''' <summary>
    ''' n is passed through unchanged to the owner's SetStrings.
    ''' </summary>
    Sub SetStringsOwner(ByVal strS As String, ByVal n As Integer)
        Select Case intOwn
            Case 0
                Form1.SetStrings(strS, n)
            Case 1
                CType(Me.Owner, frmRef).SetStrings(strS, n)
        End Select
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ClsIn()
    End Sub

    Private Sub CutToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripButton.Click
        If TextBox1.SelectionLength > 0 Then
            TextBox1.Cut()
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After copying, the selection collapses to its end, so the next key inserts after the copied
    ''' text instead of replacing it.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        If TextBox1.SelectionLength > 0 Then
            TextBox1.Copy()
            TextBox1.Focus()
            TextBox1.SelectionStart += TextBox1.SelectionLength
            TextBox1.SelectionLength = 0
        End If
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        If Clipboard.ContainsText() Then
            TextBox1.Paste()
        End If
        TextBox1.Focus()
    End Sub

    Private Sub ExitToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Text already in the list is not added again; this includes empty text, which matches the
    ''' seed at index 0. The cursor moves to the end only when something was added.
    ''' </summary>
    Private Sub AddListIn()
        If Not (exprListIn.Contains(TextBox1.Text)) Then
            '重複のないようにする
            exprListIn.Add(TextBox1.Text)
            ' Removing index 1 discards the oldest real entry while keeping the empty seed.
            If exprListIn.Count > MAXEXPRLIST Then
                exprListIn.RemoveAt(1)
            End If
            cntListIn = exprListIn.Count - 1
        End If

    End Sub
    ''' <summary>
    ''' Shows entry (cntListIn+1) mod Count after stepping back. With history ["", "a", "b"] and new
    ''' text "c", AddListIn makes the list ["", "a", "b", "c"] with cursor 3. Prev moves the cursor
    ''' to 2 and shows index 3 ("c"); the next Prev shows "b". Once the cursor reaches 0, it keeps
    ''' showing index 1.
    ''' </summary>
    Private Sub PrevInputBox()
        AddListIn()
        If cntListIn > 0 Then
            cntListIn -= 1
        End If
        TextBox1.Text = exprListIn((cntListIn + 1) Mod exprListIn.Count)
        TextBox1.Select(0, 0)
    End Sub

    ''' <summary>
    ''' Steps forward up to the last index. At the last index, (cnt+1) mod Count wraps to 0, so the
    ''' box shows the empty seed. For example, with Count 4 and cursor 3, index 0 is shown.
    ''' </summary>
    Private Sub NextInputBox()
        AddListIn()
        If cntListIn < exprListIn.Count - 1 Then
            cntListIn += 1
        End If
        TextBox1.Text = exprListIn((cntListIn + 1) Mod exprListIn.Count)
        TextBox1.Select(0, 0)
    End Sub

    Private Sub PrevToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevToolStripButton.Click
        PrevInputBox()
    End Sub

    Private Sub NextToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextToolStripButton.Click
        NextInputBox()
    End Sub

    ''' <summary>
    ''' Ctrl or Alt with Left/Up walks back through history, and with Right/Down walks forward. Alt
    ''' with the IME convert keys switches the box's IME mode on or off.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If (e.Alt Or e.Control) And _
            (e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up) Then
            ' ctrl+←:上に履歴コピー
            ' alt+←:上に履歴コピー
            PrevInputBox()
        ElseIf (e.Alt Or e.Control) And _
            (e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down) Then
            ' alt+→:下に履歴コピー
            ' ctrl+→:下に履歴コピー
            NextInputBox()
        ElseIf e.Alt And e.KeyCode = Keys.IMEConvert Then
            ' alt+IMEConvert:入力モード切替ここでは日本語入力(半全角)      
            TextBox1.ImeMode = ImeMode.On
        ElseIf e.Alt And e.KeyCode = Keys.IMENonconvert Then
            ' alt+IMENonconvert:入力モード切替ここでは英字入力(半全角)       
            TextBox1.ImeMode = ImeMode.Off
        End If
    End Sub

    ''' <summary>
    ''' Runs the input through Form1.Accept, turns ":" into ",", evaluates the result with ev and
    ''' trims it. The original input is archived before the box is replaced with the result, and the
    ''' caret is placed at its end.
    ''' </summary>
    Private Sub CalcToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcToolStripButton.Click
        Dim exp, rexp As String
        Dim replaceExp As String = ""

        exp = TextBox1.Text
        rexp = Form1.Accept(exp)
        rexp = Replace(rexp, ":", ",")

        replaceExp = Trim(ev.EvalStr(rexp))
        '履歴に追加
        AddListIn()

        TextBox1.Clear()
        cntListIn = exprListIn.Count - 1

        TextBox1.Text = replaceExp
        TextBox1.SelectionStart = Len(replaceExp)
        ' When Form1.grpMode is set, focus is not taken and the flag is cleared, so it affects
        ' only one calculation.
        If Not (Form1.grpMode) Then
            TextBox1.Focus()
        Else
            Form1.grpMode = False
        End If
    End Sub
    ''' <summary>
    ''' Right-click on New restores the form to a fixed 336 by 336 size.
    ''' </summary>
    Private Sub NewToolStripButton_MouseDown(ByVal sender As Object, _
                                                ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewToolStripButton.MouseDown
        If e.Button = MouseButtons.Right Then
            Size = New Size(336, 336)
        End If
    End Sub

    Private Sub KeyBoardToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeyBoardToolStripButton.Click
        ChangeKeys(intKeyList, GroupBox1)
    End Sub
    ''' <summary>
    ''' Flips n between 0 and 1 and relabels each Button in the container from row n by its
    ''' TabIndex. Every button's TabIndex must therefore lie in 0 to 89. Because the method is
    ''' Shared and state is passed ByRef, it changes the caller's own field.
    ''' </summary>
    Public Shared Sub ChangeKeys(ByRef n As Integer, ByVal container As Control)
        Dim c As Control
        n = n Xor 1
        For Each c In container.Controls
            If TypeOf c Is Button Then
                With DirectCast(c, Button)
                    .Text = keyList(n, .TabIndex)
                End With
            End If
        Next
    End Sub

End Class
