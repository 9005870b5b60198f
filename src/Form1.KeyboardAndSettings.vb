' Runs an on-screen keyboard for the form, lays out TextBox2 below TextBox1, and loads and saves
' key=value settings and a hints text. On load, settings are read first so the saved form size is
' in place before MkScrKeyBoard hooks every button in GroupBox1, hides the box and sizes TextBox2.
' A left click on a key inserts its label or sends a keystroke to txtB, while a right click uses
' the same key's entry from the other key list. ShowScrKeyBoard toggles isShowingKbrd together
' with GroupBox1's visibility, and both it and SetHeightOfTextBox2 keep TextBox2's height and the
' form's minimum size in step with the keyboard.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub MkScrKeyBoard()  'MAKE SCREEN KEYBOARD
        Dim ctl As Control

        ' Every Button inside GroupBox1 gets both handlers, so a key added to the box needs no
        ' extra wiring here.
        For Each ctl In GroupBox1.Controls
            If TypeOf (ctl) Is Button Then
                AddHandler CType(ctl, Button).Click, AddressOf Me.Buttons_Click
                AddHandler CType(ctl, Button).MouseUp, AddressOf Me.Buttons_MouseUp
                ctl.Cursor = Cursors.Hand
            End If
        Next

        ' Keys are labelled from the current intKeyList before the box is hidden, so
        ' SetHeightOfTextBox2 sees GroupBox1 hidden and gives TextBox2 the full height.
        ScrKeyBoard.ChangeKeys(intKeyList, GroupBox1)
        GroupBox1.Visible = False
        SetHeightOfTextBox2()
    End Sub

    Sub Buttons_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strtgt As String
        Dim intOffset As Integer
        strtgt = CType(sender, Button).Text
        intOffset = 0

        Select Case strtgt
            Case "SPC"
                SetStrings(Space(1), 0)
            Case "TAB"
                SetStrings(vbTab, 0)
            Case "BS"
                ' txtB must have focus first because SendKeys types into whichever control is
                ' focused; True waits until the key is processed.
                txtB.Focus()
                My.Computer.Keyboard.SendKeys("{BS}", True)
            Case "DEL"
                txtB.Focus()
                My.Computer.Keyboard.SendKeys("{DEL}", True)
            Case "SHIFT"
                txtB.Focus()
                ' SHIFT relabels the keys by calling ChangeKeys again with intKeyList.
                ScrKeyBoard.ChangeKeys(intKeyList, GroupBox1)
            Case "CR", "ENTER", "←┘", "◂┘", "◀┘", "↵", "⏎"
                txtB.Focus()
                My.Computer.Keyboard.SendKeys("{ENTER}", True)
            Case Else
                ' A full-width ampersand on a key label is inserted as an ordinary "&".
                If strtgt = "＆" Then strtgt = "&"

                ' Two-character labels pass offset 1 to SetStrings and all others pass 0, e.g.
                ' "ab" gives 1 and "7" gives 0.
                If Len(strtgt) = 2 Then
                    intOffset = 1
                End If

                SetStrings(strtgt, intOffset)
        End Select
    End Sub

    Private Sub Buttons_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim strtgt As String
        Dim intOffset As Integer

        ' Only the right button acts; it gives each key a second meaning.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            intOffset = 0
            ' intKeyList Xor 1 flips the lowest bit (0 becomes 1, 1 becomes 0) to pick the other
            ' list, and the button's TabIndex is the key's second index in it.
            strtgt = ScrKeyBoard.keyList(intKeyList Xor 1, sender.tabindex)

            Select Case strtgt
                Case "SPC"
                    ' The alternate space is a full-width space made by StrConv with Wide; the
                    ' alternate TAB inserts four spaces.
                    SetStrings(StrConv(Space(1), VbStrConv.Wide), 0)
                Case "TAB"
                    SetStrings(Space(4), 0)
                ' BS, DEL and CLS do nothing on a right click.
                Case "BS"
                Case "DEL", "CLS"
                Case "SHIFT"
                    ' SHIFT on a right click shows or hides the whole keyboard.
                    Call ShowScrKeyBoard()
                Case "CR", "ENTER", "←┘", "◂┘", "◀┘", "↵", "⏎"
                    txtB.Focus()
                    ' "+" holds Shift in SendKeys, so this sends Shift+Enter to txtB.
                    My.Computer.Keyboard.SendKeys("+{ENTER}", True)
                Case Else
                    If strtgt = "＆" Then strtgt = "&"

                    If Len(strtgt) = 2 Then
                        intOffset = 1
                    End If
                    SetStrings(strtgt, intOffset)
            End Select
        End If
    End Sub

    Private Sub ShowScrKeyBoard()
        Dim MinYScrKbrd As Integer
        ' Minimum form height without the keyboard: 200 when TextBox2 sits at Y 96, rising one for
        ' one as it moves down, e.g. Y 120 gives 224.
        MinYScrKbrd = 200 + (TextBox2.Location.Y - 96)

        ' The branch reads isShowingKbrd before it is flipped at the end, so the flip must stay
        ' last.
        If isShowingKbrd Then
            TextBox2.Height = Me.Height - (50 + TextBox2.Location.Y) - 1
            GroupBox1.Visible = False
            Me.MinimumSize = New System.Drawing.Size(300, MinYScrKbrd)
        Else
            ' If the form already has room, TextBox2 shrinks by the keyboard's height; otherwise
            ' the form grows by that height.
            If Me.Height >= MinYScrKbrd + GroupBox1.Height Then
                TextBox2.Height = Me.Height - GroupBox1.Height - (50 + TextBox2.Location.Y) - 1
            Else
                Me.Height = Me.Height + GroupBox1.Height
                TextBox2.Height = Me.Height - GroupBox1.Height - (50 + TextBox2.Location.Y) - 1
            End If
            GroupBox1.Visible = True
            Me.MinimumSize = New System.Drawing.Size(337, MinYScrKbrd + GroupBox1.Height)
        End If

        isShowingKbrd = Not isShowingKbrd
    End Sub

    Public Sub SetHeightOfTextBox2()
        Dim MinYTextBox As Integer
        Dim MinYScrKbrd As Integer

        ' TextBox2's top snaps to an 8-pixel grid below TextBox1's bottom edge.
        MinYTextBox = TextBox1.Location.Y + TextBox1.Height
        ' Int floors the quotient: a bottom of 101 gives (101-77)/8 = 3 steps and Y = 96 + 24 =
        ' 120; a bottom of 80 gives 0.375, floored to 0, so Y = 96.
        MinYScrKbrd = Int((MinYTextBox - 77) / 8)  '96-19
        ' A bottom under 77 gives negative steps; clamping keeps Y at 96 or more.
        If MinYScrKbrd < 0 Then MinYScrKbrd = 0

        TextBox2.Location = New System.Drawing.Point(8, 96 + 8 * MinYScrKbrd)
        MinYScrKbrd = 200 + (TextBox2.Location.Y - 96)

        If Me.Height < MinYScrKbrd Then
            Me.Height = MinYScrKbrd
        End If
        ' TextBox2 runs down to 50 pixels above the form's bottom edge.
        TextBox2.Height = Me.Height - (50 + TextBox2.Location.Y)

        ' With the keyboard visible, the form height and minimum include GroupBox1's height, and
        ' TextBox2 gives up that much.
        If GroupBox1.Visible Then
            If Me.Height < MinYScrKbrd + GroupBox1.Height Then Me.Height = MinYScrKbrd + GroupBox1.Height
            TextBox2.Height -= GroupBox1.Height
            MinYScrKbrd += GroupBox1.Height
        End If

        Me.MinimumSize = New System.Drawing.Size(337, MinYScrKbrd)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings must load before MkScrKeyBoard so the saved size is set when TextBox2 is laid
        ' out.
        Call LoadInitFile()
        Call LoadHintsFile()
        Call MkScrKeyBoard()
        TextBox1.Focus()
        TextBox1.Select(0, 0)
        TextBox2.Select(0, 0)
        Call GetUbMode()
        ' Each history list gets a Nothing entry and its counter points at the list's last index.
        exprListOut.Add(Nothing)
        cntListOut = exprListOut.Count - 1
        exprListIn.Add(Nothing)
        cntListIn = exprListIn.Count - 1

        Dim arg As String
        arg = Command()
        If arg = "" Then Exit Sub

        ' When the argument holds a double quote, its first and last characters are dropped, so a
        ' quoted path loses its quotes.
        If InStr(arg, Chr(34)) Then  '"
            arg = Mid(arg, 2, Len(arg) - 2)  '"
        End If
        Call LoadTextBox2(arg)
        Call ScrollToCaretT()
    End Sub

    ''' <summary>
    ''' Both names are relative, so the files resolve against the current working directory.
    ''' </summary>
    Private Const INITFILE As String = "EvalCalc.ini"   ''設定ファイル key=value
    Private Const HINTSFILE As String = "hints.txt"     ''ヒント

    Private Function ReadInitFile() As Dictionary(Of String, String)
        ' Keys compare ignoring case, so "tax=8" sets Tax; a missing file yields an empty
        ' dictionary and every setting keeps its default.
        Dim kv As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim i As Integer
        If Not My.Computer.FileSystem.FileExists(INITFILE) Then Return kv
        For Each s As String In System.IO.File.ReadAllLines(INITFILE)
            i = InStr(s, "=")
            ' i is the first "=" position; i > 1 skips lines with no "=" (0) or an empty key (1),
            ' and a later duplicate key overwrites an earlier one.
            If i > 1 Then kv(Trim(_Left(s, i - 1))) = Trim(Mid(s, i + 1))
        Next
        Return kv
    End Function

    ''' <summary>
    ''' The value of key, or dflt when the settings file does not hold it.
    ''' </summary>
    Private Function IniVal(ByVal kv As Dictionary(Of String, String), ByVal key As String, ByVal dflt As Double) As Double
        ' Val reads the leading number with "." as decimal point, so "8.5x" gives 8.5 and
        ' non-numeric text gives 0, not dflt.
        If kv.ContainsKey(key) Then Return Val(kv(key))
        Return dflt
    End Function

    Private Sub LoadInitFile()
        Dim kv As Dictionary(Of String, String) = ReadInitFile()
        ' Each setting's current value is its default, so absent keys leave it unchanged.
        angleMode = IniVal(kv, "AngleMode", angleMode)
        ev.AngleMode = angleMode
        ev.ansMode = IniVal(kv, "CommaMode", ev.ansMode)
        ev.divScale = IniVal(kv, "Scale", ev.divScale)
        ev.tax = IniVal(kv, "Tax", ev.tax)
        Me.Size = New System.Drawing.Size(IniVal(kv, "Width", Me.Width), IniVal(kv, "Height", Me.Height))
        ev.alignR = IniVal(kv, "AlignR", ev.alignR)
        appendMode = IniVal(kv, "AppendMode", appendMode)
        codingMode = IniVal(kv, "CodingMode", codingMode)
        stWidth = IniVal(kv, "StartingWidth", stWidth)
        stHeight = IniVal(kv, "StartingHeight", stHeight)
        DispAngleMode(ev.AngleMode)
        DispAnsMode(ev.ansMode)
    End Sub

    ''' <summary>
    ''' Writes back every setting plus UbMode, which LoadInitFile skips and GetUbMode reads.
    ''' </summary>
    Private Sub SaveInitFile()
        Dim s As String = ""
        s &= "AngleMode=" & ev.AngleMode & vbCrLf
        s &= "CommaMode=" & ev.ansMode & vbCrLf
        s &= "Scale=" & ev.divScale & vbCrLf
        s &= "Tax=" & ev.tax & vbCrLf
        s &= "Width=" & Me.Width & vbCrLf
        s &= "Height=" & Me.Height & vbCrLf
        s &= "AlignR=" & ev.alignR & vbCrLf
        s &= "AppendMode=" & appendMode & vbCrLf
        s &= "CodingMode=" & codingMode & vbCrLf
        s &= "StartingWidth=" & stWidth & vbCrLf
        s &= "StartingHeight=" & stHeight & vbCrLf
        s &= "UbMode=" & ubMode & vbCrLf
        myFileSave(INITFILE, s)
    End Sub

    Private Sub GetUbMode()
        ' Re-reads the file; without a UbMode key, ubMode becomes 0.
        ubMode = IniVal(ReadInitFile(), "UbMode", 0)
    End Sub

    Private Sub LoadHintsFile()
        If Not My.Computer.FileSystem.FileExists(HINTSFILE) Then Exit Sub
        ' CRLF becomes LF first, then every LF becomes CRLF, so mixed endings end up all CRLF;
        ' without the first step CRLF would turn into CR CR LF.
        hints = My.Computer.FileSystem.ReadAllText(HINTSFILE).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
    End Sub

End Class
