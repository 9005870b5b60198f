' MyBrowser's WebBrowser shows no page under Mono: these run each public call to that call.
Public Class MyBrowserTests

    <Fact>
    Public Sub SearchesAndSitesOpenTheWindow()
        Ui.Run(Sub()
                   Ui.NewForm1()
                   Dim b As New MyBrowser
                   ' The True flag gives the mobile address and a 640 by 480 window; the query is
                   ' URL-escaped, ^ becoming %5E, behind an "@" marker.
                   Assert.Equal("@http://m.wolframalpha.com/input/?i=x%5E2", b.fWolframAlpha("x^2", True))
                   Assert.Equal(New Size(640, 480), b.Size)
                   ' Without the flag the desktop address is used, and an empty query leaves the
                   ' i= parameter empty.
                   Assert.Equal("@http://www.wolframalpha.com/#/input/?i=", New MyBrowser().fWolframAlpha(""))
                   b.GoogleSearch("計算")
                   ' The Google search resizes the window to 1050 by 785.
                   Assert.Equal(New Size(1050, 785), b.Size)
                   b.SpaceAlc("word")
                   Assert.True(b.TopMost)
                   b.MyPage(1)
                   b.Keisαn()
                   ' These calls need only finish without an error; after them the window is
                   ' shown.
                   b.OpenFile("/tmp/x.html")
                   b.MathtranTex("x^2//<hr>")
                   Assert.True(b.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenDocumentTakesSizeAndPlaceFromTheText()
        Ui.Run(Sub()
                   Ui.NewForm1()
                   Dim b As New MyBrowser
                   ' The #-marked directives in the script set the window: resizeTo gives the
                   ' size, moveTo the location, and status shows the status strip.
                   b.OpenDocument("<script>#resizeTo(500,300); #moveTo(10,20); #status</script>")
                   Assert.Equal(New Size(500, 300), b.Size)
                   Assert.Equal(New Point(10, 20), b.Location)
                   Assert.True(b.StatusStrip1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub WaitsForTheTitleEndAfterTenSeconds()
        Ui.Run(Sub()
                   Ui.NewForm1()
                   Dim b As New MyBrowser
                   ' With no page loading, the title wait ends at its ten-second timeout and
                   ' strTitle becomes "Error!".
                   b.OpenNewWindow("page.html")
                   Assert.Equal("Error!", b.strTitle)
                   ' a second wait, from that marker, ends at the timeout too (the timer ends it otherwise)
                   Dim t As New Timer With {.Interval = 15000}
                   AddHandler t.Tick, Sub()
                                          t.Stop()
                                          b.strTitle = "no end"
                                      End Sub
                   t.Start()
                   b.OpenNewWindow("page.html")
                   t.Stop()
                   Assert.Equal("Error!", b.strTitle)
                   ' An unreachable address also yields "Error!", and the title and the address
                   ' are copied to the clipboard, one per line.
                   Assert.Equal("Error!", New MyBrowser().GetWBTitle("http://example.invalid/"))
                   Assert.Equal("Error!" & vbCrLf & "http://example.invalid/", Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub ScriptAndVersionReadTheMissingDocument()
        Ui.Run(Sub()
                   Ui.NewForm1()
                   Dim b As New MyBrowser
                   ' With no document loaded, the script evaluation returns "{}" rather than 3.
                   Assert.Equal("{}", b.JsEval("1+2"))
                   ' getLatestVersion waits for DocumentCompleted, raised here as a page would
                   Dim t As New Timer With {.Interval = 300}
                   AddHandler t.Tick, Sub()
                                          t.Stop()
                                          Ui.Raise(b.WebBrowser1, "OnDocumentCompleted",
                                                   New WebBrowserDocumentCompletedEventArgs(New Uri("about:blank")))
                                      End Sub
                   t.Start()
                   ' The blank page gives an empty version, and two dialogs are seen along the
                   ' way.
                   Assert.Equal("", b.getLatestVersion())
                   Assert.Equal(2, Ui.Seen.Count)
               End Sub)
    End Sub

End Class
