Public Class MyBrowser
    Const URLMP As String = "http://softlib.example/person/author.html"
    Const URLHP As String = "http://author-site.example/"
    Const URLWA As String = "http://www.wolframalpha.com/#/input/?i="
    Const URLMW As String = "http://m.wolframalpha.com/input/?i="
    Const URLK3 As String = "http://keisan.casio.jp/has10/Free.cgi"
    Const URLKH As String = "http://keisan.casio.jp/"
    Const URLGL As String = "http://www.google.co.jp/"
    Const URLGS As String = "http://www.google.co.jp/search?q="
    Const URLFS As String = "http://author-site.example/freesoft.html"
    Const JSTEX As String = "<script type='text/javascript' " & _
    "src='http://www.mathtran.org/js/mathtran_img.js'></script>"
    ''' <summary>
    ''' Starting value for the title. The wait loops in OpenNewWindow and GetWBTitle treat any
    ''' change to it as a finished navigation.
    ''' </summary>
    Public strTitle As String = "_@_Dummy_@_"
    Dim isCasio As Boolean = False
    Dim webcompflag As Boolean = False

    Private Sub MyBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form1.grpMode = True
    End Sub
    Public Sub GoogleSearch(strS As String)
        Dim strUrl = URLGS
        If strS = "" Then
            strUrl = URLGL
        ElseIf strS.StartsWith("http://") Or strS.StartsWith("file:///") Then
            strUrl = strS
        ElseIf strS.StartsWith("ttp://") Then
            strUrl = "h" & strS
        ElseIf strS.StartsWith("q.hatena.ne.jp/") Then
            strUrl = "http://" & strS
        Else
            strUrl &= UrlEncodeUtf8(strS)
        End If
        Me.Size = New Size(1050, 785)
        Me.WebBrowser1.ScrollBarsEnabled = True
        Me.Show()
        Navigate(strUrl)
    End Sub
    Public Function fWolframAlpha(strS As String, sw As Boolean) As String
        Dim strUrl = URLWA
        If sw Then strUrl = URLMW
        If strS = "" Then
        Else
            strUrl &= UrlEncodeUtf8(strS)
        End If
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        If sw Then
            Me.Size = New Size(640, 480)
        Else
            Me.Size = New Size(1150, 785)
        End If
        Me.Show()
        Navigate(strUrl)
        ' The "@" prefix marks the returned string as a URL. With empty input, the bare query page
        ' opens.
        Return "@" & strUrl
    End Function
    Public Function fWolframAlpha(strS As String) As String
        Return fWolframAlpha(strS, False)
    End Function
    Public Sub Keisαn()
        Dim strUrl = URLK3
        WebBrowser1.ScriptErrorsSuppressed = True
        isCasio = True
        Me.Size = New Size(1150, 785)
        Me.Show()
        Navigate(strUrl)
    End Sub
    Public Sub MyPage(sw As Integer)
        Dim strUrl = URLMP
        If sw = 1 Then strUrl = URLHP
        WebBrowser1.ScriptErrorsSuppressed = True
        Me.Size = New Size(1050, 785)
        Me.Show()
        Navigate(strUrl)
    End Sub
    Private Sub Navigate(strS As String)
        Try
            WebBrowser1.Navigate(strS)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub WebBrowser1_Navigated(sender As Object, e As WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated
        ' Setting strTitle here is the signal the wait loops poll for.
        strTitle = WebBrowser1.Document.Title.ToString
        If strTitle = "" Then
            Me.Text = "MyBrowser"
        Else
            Me.Text = strTitle & " - MyBrowser"
        End If
    End Sub
    Private Sub MyBrowser_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose() 'Canselなら不要
        Form1.Activate()
        With Form1
            .TextBox2.Focus()
            .TextBox1.Focus()
            .TextBox1.SelectionLength = 0
        End With
    End Sub
    ''' <summary>
    ''' Cancels the popup and opens the link's href in a new MyBrowser. If there is no href, the
    ''' popup goes ahead as usual.
    ''' </summary>
    Private Sub WebBrowser1_NewWindow(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        '目的の目標URL
        Dim url As String = sender.Document.ActiveElement.GetAttribute("href")
        If url <> "" Then
            'キャンセル
            e.Cancel = True
            Dim myb As New MyBrowser
            myb.OpenNewWindow(url)
        End If
    End Sub
    Public Sub OpenNewWindow(strUrl As String, width As Integer, height As Integer)
        Dim strCurTitle = strTitle
        Me.Size = New Size(width, height)
        Me.Show()
        WebBrowser1.ScrollBarsEnabled = True
        If strUrl.EndsWith(".html") And InStr(strUrl, "/") = 0 And Not strUrl.StartsWith("file:///") Then
            strUrl = "file:///" & strUrl
        End If
        If strUrl = "" Then
            WebBrowser1.GoHome()
        ElseIf strUrl.StartsWith("http://") Or strUrl.StartsWith("file:///") Then
            Navigate(strUrl)
        Else
            GoogleSearch(strUrl)
        End If
        Dim s = DateAndTime.Timer
        ' Waits until the Navigated handler changes strTitle. If the new page has the same title
        ' as the current one, the loop ends only at the 10 s timeout.
        While strCurTitle = strTitle
            ' Timer counts seconds since midnight, so a wrap at midnight makes the difference
            ' large and ends the wait early instead of never.
            If Math.Abs(DateAndTime.Timer - s) > 10 Then
                strTitle = "Error!" : Exit While
            End If
            Application.DoEvents()
        End While
    End Sub
    Public Sub OpenNewWindow(strUrl As String)
        OpenNewWindow(strUrl, 1050, 785)
    End Sub
    Public Function GetWBTitle(strUrl As String) As String
        Dim strCurTitle = strTitle
        WebBrowser1.ScriptErrorsSuppressed = True
        If strUrl = "" Then
            WebBrowser1.GoHome()
        ElseIf strUrl.StartsWith("http://") Or strUrl.StartsWith("file:///") Then
            Navigate(strUrl)
        Else
            GoogleSearch(strUrl)
        End If
        Dim s = DateAndTime.Timer
        ' Same wait as in OpenNewWindow: the loop exits when Navigated writes a new title or when
        ' the timeout writes the marker.
        While strCurTitle = strTitle
            If Math.Abs(DateAndTime.Timer - s) > 10 Then
                strTitle = "Error!(>10[s])"
            End If
            Application.DoEvents()
        End While
        ' The timeout marker is reduced to "Error!" before it is returned and copied to the
        ' clipboard.
        If strTitle = "Error!(>10[s])" Then strTitle = "Error!"
        strCurTitle = strTitle
        Try
            Clipboard.SetText(strCurTitle & vbCrLf & strUrl)
        Catch ex As Exception

        End Try
        Return strCurTitle
    End Function
    Private Sub Label1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Label1.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            GoogleSearch("")
        Else
            ' Copies the URL and title into TextBox2 and puts the caret at the end.
            Dim strS = WebBrowser1.Url.ToString & vbCrLf & strTitle & vbCrLf
            With Form1
                .TextBox2.Text = strS
                .TextBox2.Focus()
                .TextBox2.Select(Len(strS), 0)
            End With
        End If
    End Sub

    ''' <summary>
    ''' With no selection, the right button goes forward and the left goes back. With a selection, a
    ''' new window looks it up in the dictionary (right) or searches for it (left).
    ''' </summary>
    Private Sub Label1_MouseUp(sender As Object, e As MouseEventArgs) Handles Label1.MouseUp
        Dim strS = WebGetString()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If strS = "" Then
                WebBrowser1.GoForward()
            Else
                Dim myb As New MyBrowser()
                myb.SpaceAlc(strS)
            End If
        Else
            If strS = "" Then
                WebBrowser1.GoBack()
            Else
                Dim myb As New MyBrowser()
                myb.GoogleSearch(strS)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the selected text, or "" when nothing new was copied. Selecting text equal to the
    ''' current clipboard text also gives "". The earlier clipboard text stays replaced.
    ''' </summary>
    Private Function WebGetString() As String
        WebGetString = ""
        Dim s As String = ""
        If Clipboard.ContainsText Then
            s = Clipboard.GetText()
        End If
        WebBrowser1.Document.ExecCommand("Copy", False, Nothing)
        If Clipboard.ContainsText Then WebGetString = Clipboard.GetText()
        If WebGetString = s Then WebGetString = ""
    End Function
    Public Sub SpaceAlc(strS As String)
        Const URLALC As String = "http://eow.alc.co.jp/"
        Dim strUrl = URLALC
        MyBase.TopMost = True
        If strS = "" Then
            strUrl = URLALC
        Else
            strUrl &= UrlEncodeUtf8(Trim(strS)) &
            "/UTF-8/?ref=sa"
        End If
        Me.Size = New Size(890, 800)
        Me.Show()
        Navigate(strUrl)
    End Sub
    Public Sub OpenDocument(sS As String)
        Dim a As Integer
        Dim px As Integer = 0, py As Integer = 0
        Dim sx As Integer = 0, sy As Integer = 0
        Dim strPara As String = ""
        If InStr(sS, "#status") <> 0 Then StatusStrip1.Visible = True
        ' Reads "#resizeTo(w,h);". The arguments run from the "(" to the last ")" before the next
        ' ";". For example "#resizeTo(800,600);" gives "800,600". The size is applied only when
        ' AnalSeq finds exactly two values.
        a = InStr(sS, "#resizeTo(")
        If a <> 0 Then
            a = InStr(a, sS, "(")
            Dim b As Integer = InStr(a, sS, ";")
            b = InStrRev(sS, ")", b)
            strPara = Mid(sS, a + 1, b - a - 1)
            With Form1.ev
                .AnalSeq(strPara)
                Dim siz As Integer = CInt(Val(.seq(0)))
                If siz = 2 Then
                    px = .seq(1)
                    py = .seq(2)
                    Me.Size = New Size(px, py)
                End If
            End With
        End If
        a = InStr(sS, "#moveTo(")
        If a <> 0 Then
            a = InStr(a, sS, "(")
            Dim b = InStr(a, sS, ";")
            b = InStrRev(sS, ")", b)
            strPara = Mid(sS, a + 1, b - a - 1)
            With Form1.ev
                .AnalSeq(strPara)
                Dim siz As Integer = CInt(Val(.seq(0)))
                If siz = 2 Then
                    sx = .seq(1)
                    sy = .seq(2)
                    ' Without Manual, the form would override this Location when it is shown.
                    Me.StartPosition = FormStartPosition.Manual
                    Me.Location = New Point(sx, sy)
                End If
            End With
        End If

        Me.WebBrowser1.ScrollBarsEnabled = True
        Me.WebBrowser1.DocumentText = sS
        Me.Show()
    End Sub
    Public Sub OpenFile(strFName As String)
        Dim strUrl As String
        strUrl = "file:///" & strFName
        Me.WebBrowser1.ScrollBarsEnabled = True
        Me.Show()
        Navigate(strUrl)
    End Sub
    Private Sub WebBrowser1_StatusTextChanged(sender As Object, e As EventArgs) Handles WebBrowser1.StatusTextChanged
        If StatusStrip1.Visible Then
            ToolStripStatusLabel1.Text = WebBrowser1.StatusText
        End If
    End Sub
    Private Sub WebBrowser1_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        If StatusStrip1.Visible Then
            ToolStripStatusLabel1.BackColor = Color.LimeGreen '背景色緑
        End If
    End Sub
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        webcompflag = True '完了フラグをセット
        If StatusStrip1.Visible Then
            ToolStripStatusLabel1.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Returns only after DocumentCompleted has fired for the page. The flag is cleared first so an
    ''' earlier completion does not count.
    ''' </summary>
    Private Sub wbWait()
        webcompflag = False
        While webcompflag = False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    Public Function JsEval(expr As String) As String
        Dim strHtml = ""
        ' The expression is placed inside single quotes in the script, its backslashes and quotes
        ' escaped. The body text after a fixed 100 ms wait is the result, for example "1+2"
        ' returns "{3}".
        Dim str As String = "<script>document.write(eval('" & expr.Replace("\", "\\").Replace("'", "\'") & "'));</script>"
        Me.WebBrowser1.DocumentText = str
        Graph.mySleep(100)
        Try
            strHtml = WebBrowser1.Document.Body.InnerHtml 'body.innerHTML;
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return "{" & strHtml & "}"
    End Function
    Public Function getLatestVersion() As String
        Dim LatestV As String = ""
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.Navigate(URLFS)
        Graph.mySleep(100)
        wbWait()
        Try
            ' The version is the VALUE of the INPUT element "LV" on the page.
            LatestV = WebBrowser1.Document.GetElementsByTagName("INPUT")("LV").GetAttribute("VALUE")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        Return LatestV
    End Function
    Public Sub MathtranTex(sExpr As String)
        Dim sH As String = JSTEX
        ' Pieces are separated by "//". A piece wrapped in <...> is added as raw HTML. Any other
        ' piece becomes an image whose alt "tex:..." the script loaded first renders.
        Dim sTex() As String = Split(sExpr, "//")
        For i = 0 To sTex.Length - 1
            Dim s = Trim(sTex(i))
            If Strings.Left(s, 1) = "<" And Strings.Right(s, 1) = ">" Then
                sH &= s
            Else
                sH &= "<img alt=""tex:" & sTex(i) & """><br/>"
            End If
        Next
        Me.WebBrowser1.DocumentText = sH
        Me.Show()
    End Sub
End Class
