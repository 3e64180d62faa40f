' The jobs of frmMain, made as the program makes it and shown, with its buttons pressed. The net command
' they run is the stand-in in stubs/net, whose Messenger state lives in a folder of each test's own.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random temp folder, so Messenger state and received lines
    ''' never carry over between tests; Dispose removes it.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As New net_send.frmMain()

    Public Sub New()
        ' Set before any button is pressed, so each net process started later inherits it and
        ' keeps its state in this test's folder.
        Environment.SetEnvironmentVariable("NETSEND_MESSENGER_DIR", folder)
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The folder may not exist if no net command ever ran, hence the check.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub

    ' Presses the button, then waits, for a bounded time, for the net command it started to end.
    Private Sub Press(ByVal button As IButtonControl)
        button.PerformClick()
        Dim self As String = CStr(Process.GetCurrentProcess().Id)
        Dim deadline As Date = Date.Now.AddSeconds(30)
        ' Polls /proc until no process remains whose parent is this one, so the net command has
        ' finished writing before the test reads its files; it gives up after 30 seconds.
        Do While Date.Now < deadline AndAlso Directory.GetDirectories("/proc").Any(
                Function(d) ParentOf(d) = self)
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Private Shared Function ParentOf(ByVal procFolder As String) As String
        Try
            ' A stat line reads like "123 (net) S 456 ...": the text after ")" splits into "",
            ' "S", "456", so index 2 is the parent id.
            Return File.ReadAllText(procFolder & "/stat").Split(")"c)(1).Split(" "c)(2)
        Catch
            ' Folders without a readable stat, or processes that ended meanwhile, yield "" and
            ' never match.
            Return ""
        End Try
    End Function

    Private Function Received() As String()
        Dim file As String = Path.Combine(folder, "received.txt")
        ' A missing file means nothing was delivered, so an empty array is returned.
        Return If(IO.File.Exists(file), IO.File.ReadAllLines(file), New String() {})
    End Function

    <Fact>
    Public Sub Start_OpensTheFormWithItsStartingValues()
        Assert.Equal("Form1", form.Text)
        Assert.Equal("*", form.Controls("txtName").Text)
        Assert.Equal("", form.Controls("txtInput").Text)
        Assert.True(CType(form.Controls("chkClear"), CheckBox).Checked)
        Assert.Equal({"Start", "Stop", "Send", "Tag"},
            {"btnStartMessenger", "btnStopMessenger", "btnSend", "btnTag"}.Select(Function(n) form.Controls(n).Text))
    End Sub

    <Fact>
    Public Sub Send_DeliversNameAndText_AndClearsTheBoxOnlyWhileClearIsChecked()
        Press(form.Controls("btnStartMessenger"))
        form.Controls("txtName").Text = "pc1"
        form.Controls("txtInput").Text = "hello there"
        Press(form.Controls("btnSend"))
        Assert.Equal("", form.Controls("txtInput").Text)
        CType(form.Controls("chkClear"), CheckBox).Checked = False
        form.Controls("txtInput").Text = "keep me"
        Press(form.AcceptButton) ' Enter
        Assert.Equal("keep me", form.Controls("txtInput").Text)
        Assert.Equal({"pc1: hello there", "pc1: keep me"}, Received())
    End Sub

    <Fact>
    Public Sub Tag_DeliversTag()
        Press(form.Controls("btnStartMessenger"))
        Press(form.Controls("btnTag"))
        ' The name box still holds its starting "*".
        Assert.Equal({"*: TAG"}, Received())
    End Sub

    <Fact>
    Public Sub StopThenStart_SendDeliversOnlyWhileTheMessengerRuns()
        Press(form.Controls("btnStartMessenger"))
        Press(form.Controls("btnStopMessenger"))
        form.Controls("txtInput").Text = "lost"
        ' The Messenger is stopped, so this send must leave received.txt untouched.
        Press(form.Controls("btnSend"))
        Assert.Empty(Received())
        Press(form.Controls("btnStartMessenger"))
        form.Controls("txtInput").Text = "again"
        Press(form.Controls("btnSend"))
        Assert.Equal({"*: again"}, Received())
    End Sub

End Class
