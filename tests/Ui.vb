Imports System.Reflection
Imports System.Threading

' The windows, the clipboard and the working folder are one for all tests: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs each test body on one UI thread, as the program's own thread would run it, in
''' a working folder of its own that holds the program's readme.txt and hints.txt. A dialog that
''' opens meanwhile (MsgBox, InputBox, ShowDialog) is handed to the next queued answer, or closed.
''' </summary>
Friend Module Ui

    Private ReadOnly jobs As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private uiThread As Thread
    Public Dir As String
    Public Seen As New List(Of String)      'the dialogs that opened: caption and message
    Public StartSeen As String              'those that the last start opened

    Public Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            Dir = Path.Combine(Path.GetTempPath(), "evtest" & Path.GetRandomFileName())
            Directory.CreateDirectory(Dir)
            For Each f As String In {"readme.txt", "hints.txt"}
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Path.Combine(Dir, f))
            Next
            uiThread = New Thread(AddressOf Loop1)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim
        jobs.Add(Sub()
                     Try
                         answers.Clear()
                         Seen.Clear()
                         body()
                     Catch ex As Exception
                         err = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Private Sub Loop1()
        Environment.CurrentDirectory = Dir
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, AddressOf Answer
        t.Start()
        For Each a As Action In jobs.GetConsumingEnumerable()
            a()
        Next
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then
                Seen.Add(f.Text & ":" & Texts(f))
                If answers.Count > 0 Then answers.Dequeue()(f) Else f.Close()
                Exit For
            End If
        Next
    End Sub

    Private Function Texts(ByVal c As Control) As String
        Dim s As String = ""
        Dim fi As FieldInfo = c.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If fi IsNot Nothing Then s &= fi.GetValue(c) & "|"
        For Each k As Control In c.Controls
            If TypeOf k Is Label Or TypeOf k Is TextBox Then s &= k.Text & "|"
            s &= Texts(k)
        Next
        Return s
    End Function

    ''' <summary>The next dialog that opens is handed to a.</summary>
    Public Sub Answer(ByVal a As Action(Of Form))
        answers.Enqueue(a)
    End Sub

    ''' <summary>The next dialog that opens is answered with the button named text.</summary>
    Public Sub Answer(ByVal text As String, Optional ByVal input As String = Nothing)
        Answer(Sub(f)
                   ' the input goes to the dialog's text box, or to a file dialog's file name
                   If input IsNot Nothing AndAlso All(Of TextBox)(f).Count > 0 Then
                       Find(Of TextBox)(f).Text = input
                   ElseIf input IsNot Nothing Then
                       All(Of ComboBox)(f)(1).Text = input
                   End If
                   For Each b As Button In All(Of Button)(f)
                       If b.Text.Replace("&", "") = text Then b.PerformClick() : Return
                   Next
                   f.Close()
               End Sub)
    End Sub

    Public Function All(Of T As Control)(ByVal c As Control) As List(Of T)
        Dim r As New List(Of T)
        For Each k As Control In c.Controls
            If TypeOf k Is T Then r.Add(k)
            r.AddRange(All(Of T)(k))
        Next
        Return r
    End Function

    Public Function Find(Of T As Control)(ByVal c As Control) As T
        Return All(Of T)(c)(0)
    End Function

    ''' <summary>A fresh Form1 default instance, shown, as the program starts it.</summary>
    Public Function NewForm1() As Form1
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If Not TypeOf f Is Form1 Then f.Dispose()
        Next
        WindowsApplication1.My.MyProject.Forms.Form1 = Nothing
        Dim f1 As Form1 = WindowsApplication1.My.MyProject.Forms.Form1
        f1.Show()
        Application.DoEvents()
        ' Under the test host, Command() holds the host's arguments, which Form1_Load opens as a
        ' file name (and asks "Sure ?", closed here): the editor and the input box start clean.
        f1.TextBox2.Clear()
        f1.TextBox1.Focus()
        f1.txtB = f1.TextBox1
        StartSeen = String.Join(";", Seen)
        Seen.Clear()
        Return f1
    End Function

    ''' <summary>Raises an event of a control or item the way it raises it itself (OnClick, OnMouseDown …).</summary>
    Public Sub Raise(ByVal target As Object, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing,
                                   New Type() {e.GetType()}, Nothing).Invoke(target, New Object() {e})
        Application.DoEvents()
    End Sub

    Public Sub Click(ByVal target As Object)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub RightClick(ByVal target As Object, Optional ByVal onEvent As String = "OnMouseDown")
        Raise(target, onEvent, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
    End Sub

    Public Sub Key(ByVal target As Object, ByVal k As Keys)
        Raise(target, "OnKeyDown", New KeyEventArgs(k))
    End Sub

End Module
