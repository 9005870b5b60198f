''' <summary>
''' Shows the viewer window, loading a picture when a path is given; a load failure is reported in a
''' message and the window still opens. mySleep waits while keeping the UI responsive.
''' </summary>
Public Class Graph

    ''' <summary>
    ''' ビューアを表示する。file が "" でなければその画像を読み込む。
    ''' </summary>
    Public Sub GViewer(ByVal file As String)
        If file <> "" Then
            Try
                PictureBox1.Image = Image.FromFile(file)
                Me.Text = file & " - GViewer"
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        Me.Show()
    End Sub

    ''' <summary>
    ''' ms ミリ秒の間イベントを処理しながら待つ
    ''' </summary>
    Public Shared Sub mySleep(ByVal ms As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        ' Sleep(1) keeps the loop from spinning between DoEvents calls; ms of 0 or less returns at
        ' once.
        Do While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

End Class
