''' <summary>
''' Lets the user pick a string conversion and returns it in intN as a VbStrConv value taken from
''' convs by list position, e.g. the third entry gives ProperCase; OK with nothing selected returns
''' 0.
''' </summary>
Public Class StrConvDialog
    Public intN As Integer = 0

    '一覧の並びに対応する VbStrConv の値
    Private ReadOnly convs() As VbStrConv = {VbStrConv.Uppercase, VbStrConv.Lowercase, VbStrConv.ProperCase, _
        VbStrConv.Wide, VbStrConv.Narrow, VbStrConv.Katakana, VbStrConv.Hiragana}

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        intN = 0
        If ListBox1.SelectedIndex >= 0 Then intN = convs(ListBox1.SelectedIndex)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
