''' <summary>
''' Edits the calculator settings held in its public fields: the caller sets them before showing,
''' Load puts them into the controls, and OK or Save reads every control back, while Cancel leaves
''' them untouched; the DialogResult tells the caller which button closed it.
''' </summary>
Public Class SettingsDialog
    Public intAngleMode As Integer = 1
    Public intComma As Integer = 0
    Public intScale As Integer = 10
    Public dblTax As Double = 1.1
    Public intWidth As Integer = 640
    Public intHeight As Integer = 480
    Public intAlignR As Integer = 0
    Public intAppend As Integer = 0

    Private Sub SettingsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = intAngleMode
        ' Selection is by item text, so intComma 3 selects an item reading "3"; with no such item
        ' the selection stays as it was.
        ComboBox2.SelectedItem = CStr(intComma)
        TextBox1.Text = intScale
        TextBox2.Text = dblTax
        TextBox3.Text = intWidth
        TextBox4.Text = intHeight
        TextBox5.Text = intAlignR
        CheckBox1.Checked = (intAppend = 1)
    End Sub

    ''' <summary>
    ''' OK は OK を, Save (Button1) は Yes を返す。どちらも値を書き戻す。
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click, Button1.Click
        intAngleMode = ComboBox1.SelectedIndex
        ' Val gives 0 for blank or non-numeric text and stops at the first character it can't
        ' read, e.g. "12px" gives 12.
        intComma = Val(ComboBox2.Text)
        intScale = Val(TextBox1.Text)
        dblTax = Val(TextBox2.Text)
        intWidth = Val(TextBox3.Text)
        intHeight = Val(TextBox4.Text)
        intAlignR = Val(TextBox5.Text)
        intAppend = If(CheckBox1.Checked, 1, 0)
        If sender Is Button1 Then
            Me.DialogResult = DialogResult.Yes
        Else
            Me.DialogResult = DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
