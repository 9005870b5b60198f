''' <summary>
''' Dialog for picking a date: OK sends the selected start date, wrapped in braces, to
''' Form1.SetStrings with 0, then closes; Cancel only closes.
''' </summary>
Public Class CalendarDialog
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' In a custom format, "/" is the current culture's date separator, so the text may not
        ' contain slashes.
        Dim t As String = "{" & MonthCalendar1.SelectionStart.ToString("yyyy/MM/dd") & "}"
        Form1.SetStrings(t, 0)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
