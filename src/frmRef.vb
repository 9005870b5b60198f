''' <summary>
''' 参照ウィンドウ : テキストを表示し, 式を計算して結果を追記する
''' </summary>
Public Class frmRef

    Public Sub SetStrings(ByVal strS As String, ByVal n As Integer)
        Dim i As Integer = TextBox1.SelectionStart
        TextBox1.SelectedText = strS
        TextBox1.Focus()
        ' The caret ends n characters before the end of the inserted text, so "SIN()" with n=1
        ' lands between the brackets.
        TextBox1.Select(i + Len(strS) - n, 0)
    End Sub

    ''' <summary>
    ''' TextBox1 の文字列 (選択があれば選択部) を計算し, 結果を次の行に追記する
    ''' </summary>
    Public Sub evCalc()
        Dim s As String = TextBox1.Text
        If TextBox1.SelectionLength <> 0 Then s = TextBox1.SelectedText
        ' The result goes on a new line at the end of the box, even when only a selection was
        ' evaluated.
        TextBox1.AppendText(vbCrLf & Form1.ev.EvalStr(Form1.Accept(s)))
    End Sub

    Public Sub ShowHelpScreen()
        Me.Text = "ReadMe"
        ' CrLf is first folded to Lf so that the second replace turns every line break, Lf or
        ' CrLf, into exactly one CrLf.
        TextBox1.Text = My.Computer.FileSystem.ReadAllText("readme.txt").Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        TextBox1.Select(0, 0)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        evCalc()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim kb As New ScrKeyBoard
        kb.Owner = Me
        kb.Show()
    End Sub

End Class
