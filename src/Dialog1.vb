''' <summary>
''' Shows the application's name, then its version on the next line, in a label when the dialog
''' loads.
''' </summary>
Public Class Dialog1
    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = Application.ProductName & vbCrLf & "Version " & Application.ProductVersion
    End Sub
End Class
