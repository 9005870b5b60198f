' Saves and loads the editor text (TextBox2 when loading) as UTF-8 or the system default encoding,
' and handles two right-click actions. myFileSave2 infers UTF-8 from a coding declaration in the
' first two lines, a .py extension or codingMode 1. The one-argument myFileLoad chooses UTF-8 when
' codingMode is 1 or TextBox1 or strUndo trims to "@", then delegates to the two-argument
' overload. Read and write failures become message boxes instead of propagating.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub myFileSave2(ByVal myFile As String, ByVal strS As String)
        Dim i As Integer
        Dim s As String
        Dim sw As Boolean
        sw = False
        If codingMode = 1 Then sw = True
        ' Only the first two lines, within the first 128 lowercased characters, are searched; the
        ' appended CRLF pairs guarantee a second line break exists for the next line to find.
        s = Strings.Left(LCase(strS), 128) & vbCrLf & vbCrLf
        s = Strings.Left(s, InStr(InStr(s, vbCrLf) + 1, s, vbCrLf))
        ' Either declaration form makes i nonzero; it is then clamped to 1 so each product below
        ' only counts an encoding name when a declaration is present.
        i = InStr(s, "coding:") + InStr(s, "coding=")
        If i <> 0 Then i = 1
        If i * InStr(s, "utf-8") <> 0 Then sw = True
        ' The .py check comes before the Shift-JIS checks, so "# coding: shift_jis" in a .py file
        ' still saves with the default encoding.
        If LCase(Strings.Right(myFile, 3)) = ".py" Then sw = True
        If i * InStr(s, "shift-jis") <> 0 Then sw = False
        If i * InStr(s, "shift_jis") <> 0 Then sw = False
        If i * InStr(s, "sjis") <> 0 Then sw = False
        Try
            If sw Then
                My.Computer.FileSystem.WriteAllText(myFile, strS, False, System.Text.Encoding.UTF8)
            Else
                My.Computer.FileSystem.WriteAllText(myFile, strS, False, System.Text.Encoding.Default)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub myFileSave(ByVal myFile As String, ByVal sw As Boolean)
        Try
            If sw Then
                My.Computer.FileSystem.WriteAllText(myFile, TextBox2.Text, False, System.Text.Encoding.UTF8)
            Else
                My.Computer.FileSystem.WriteAllText(myFile, TextBox2.Text, False, System.Text.Encoding.Default)
            End If
        Catch
            MsgBox(" Write error! : myFileSave", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub myFileLoad(ByVal myFile As String, ByVal sw As Boolean)
        Dim s As String = ""
        loadFile = ""
        Try
            If sw Then
                s = My.Computer.FileSystem.ReadAllText(myFile, System.Text.Encoding.UTF8)
            Else
                s = My.Computer.FileSystem.ReadAllText(myFile, System.Text.Encoding.Default)
            End If
        Catch
            MsgBox(" Read error! : myFileLoad", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        ' CRLF is collapsed first so it is not doubled later, e.g. "a\r\nb\rc" becomes
        ' "a\r\nb\r\nc".
        s = s.Replace(vbCrLf, vbLf)
        s = s.Replace(vbCr, vbLf)
        s = s.Replace(vbLf, vbCrLf)
        loadFile = loadFile & s
        ' The old text is kept in strUndo, and AddListOut runs before and after the replacement.
        strUndo = TextBox2.Text
        AddListOut()
        TextBox2.Text = s
        AddListOut()
    End Sub

    Private Sub myFileLoad(ByVal myFile As String)
        Dim sw As Boolean
        Dim s As String
        sw = False
        If codingMode = 1 Then sw = True
        s = Trim(TextBox1.Text)
        If s = "@" Or Trim(strUndo) = "@" Then sw = True
        myFileLoad(myFile, sw)
    End Sub

    Private Sub TopToolStripButton_MouseDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles TopToolStripButton.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        ' Right-clicking the button toggles whether the form stays on top.
        TopMost = Not TopMost
    End Sub

    Private Sub HelpHToolStripMenuItem_MouseDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles HelpHToolStripMenuItem.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Try
            System.Diagnostics.Process.Start("explorer")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
