''' <summary>
''' Edits a find and replace pair: the caller fills strFind and strReplace, Load copies them into
''' the two boxes, and only OK writes the edited text back, so Cancel keeps the previous values.
''' </summary>
Public Class ReplaceDialog
    Public strFind As String = ""
    Public strReplace As String = ""

    Private Sub ReplaceDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = strFind
        TextBox2.Text = strReplace
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        strFind = TextBox1.Text
        strReplace = TextBox2.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
