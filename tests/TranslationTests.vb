Imports honyaku_man

''' <summary>Translations through Form1 against the stand-in of stubs/.</summary>
Public Class TranslationTests
    Inherits FormTestBase
    Implements IClassFixture(Of StubService)

    ReadOnly _stub As StubService

    ''' <summary>
    ''' The class fixture gives every test here the same StubService, so one stub process serves
    ''' them all and its Lines build up across tests.
    ''' </summary>
    Public Sub New(stub As StubService)
        _stub = stub
        Environment.SetEnvironmentVariable("TRANSLATE_URL", "http://127.0.0.1:" & stub.Port & "/")
    End Sub

    ''' <summary>
    ''' Counts exact matches, since the queue holds lines from earlier tests; tests expect one for
    ''' text that only they send.
    ''' </summary>
    Private Function Seen(line As String) As Integer
        Return _stub.Lines.Where(Function(l) l = line).Count()
    End Function

    ''' <summary>
    ''' The expected results come from the stub: EJ maps each Latin word, while JE takes longest
    ''' matches, keeps unmatched runs such as は and joins pieces with spaces.
    ''' </summary>
    <Theory>
    <InlineData("EJ", "Hello world" & vbCrLf & "I like tea", "こんにちは 世界" & vbCrLf & "私 好き お茶")>
    <InlineData("JE", "私たちは学生です" & vbCrLf & "今日は良い朝", "we は student is" & vbCrLf & "today は good morning")>
    Public Sub Button_TranslatesTextBox1_IntoTextBox2_KeepingLineBreaks(tag As String, text As String, expected As String)
        Dim f = StartForm1()
        ' The direction of each button is read from its Tag rather than assumed; the assertion
        ' then checks that the chosen button really carries that tag.
        Dim button = If(f.Button1.Tag = tag, f.Button1, f.Button2)
        Assert.Equal(tag, button.Tag)
        f.TextBox1.Text = text
        button.PerformClick()
        Assert.Equal(expected, f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub ClipboardMode_TranslatesNewClipboardText_InTheDetectedDirection()
        Dim f = StartForm1()
        Clipboard.Clear()
        f.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.PerformClick()
        Assert.True(f.TextBox1.ReadOnly)
        Assert.True(f.Timer1.Enabled)
        Pump(0.5)
        Assert.Equal("", f.TextBox1.Text)

        Clipboard.SetText("猫と犬")
        ' The timer notices new clipboard text and translates it; Japanese text goes out as JE,
        ' which the stub's log line confirms.
        Assert.True(Pump(10, Function() f.TextBox2.Text <> ""))
        Assert.Equal("猫と犬", f.TextBox1.Text)
        Assert.Equal("cat and dog", f.TextBox2.Text)
        Pump(0.5)
        ' Pumping a while longer and still counting one log line shows that later ticks do not
        ' translate the same text again.
        Assert.Equal(1, Seen("JE ""猫と犬"""))

        ' With the service down, the failure shows in TextBox2 and the timer goes on.
        Environment.SetEnvironmentVariable("TRANSLATE_URL", "http://127.0.0.1:1/")
        Clipboard.SetText("hello")
        Assert.True(Pump(10, Function() f.TextBox1.Text = "hello"))
        Pump(0.5)
        ' Nothing listens on port 1, so the request fails and its error message, expected to
        ' mention refused, lands in TextBox2.
        Assert.Contains("refused", f.TextBox2.Text)
        Assert.True(f.Timer1.Enabled)

        f.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.PerformClick()
        Assert.False(f.TextBox1.ReadOnly)
        Assert.False(f.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Proxy_SavedByTheDialog_CarriesTheTranslation_WithItsUserID()
        ' This host is never contacted directly: the stub, set as the proxy below, answers
        ' absolute-URL requests that carry Proxy-Authorization and logs the user name.
        Environment.SetEnvironmentVariable("TRANSLATE_URL", "http://translate.test/")
        Dim f = StartForm1()
        Dim dialog = Forms.Dialog1
        f.BeginInvoke(New MethodInvoker(Sub()
                                            dialog.ProxyUse.Checked = True
                                            dialog.ProxyAddr.Text = "127.0.0.1"
                                            dialog.ProxyPort.Text = _stub.Port.ToString()
                                            dialog.ProxyUserID.Text = "alice"
                                            dialog.ProxyPassword.Text = "secret"
                                            dialog.OK_Button.PerformClick()
                                        End Sub))
        f.ﾌﾟﾛｸｼ設定ToolStripMenuItem.PerformClick()
        f.TextBox1.Text = "good dog"
        f.Button1.PerformClick()
        Assert.Equal("良い 犬", f.TextBox2.Text)
        Assert.True(Pump(5, Function() Seen("EJ ""good dog"" proxy user: alice") = 1))

        ' A port that makes no address shows the failure in TextBox2.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            ' A non-numeric port saved through the dialog must
                                            ' surface as an error text in TextBox2 that mentions
                                            ' port.
                                            dialog.ProxyPort.Text = "x"
                                            dialog.OK_Button.PerformClick()
                                        End Sub))
        f.ﾌﾟﾛｸｼ設定ToolStripMenuItem.PerformClick()
        f.Button1.PerformClick()
        Assert.Contains("port", f.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub Tray_MinimisingHides_IconBringsBack_TranslationPopsUpForThePopupTime()
        Dim f = StartForm1()
        f.PopupTimeToolStripMenuItem2.PerformClick()
        f.WindowState = FormWindowState.Minimized
        Assert.True(Pump(5, Function() Not f.Visible))
        Assert.True(f.NotifyIcon1.Visible)
        ' NotifyIcon has no public way to raise Click, so its protected OnClick is invoked through
        ' reflection.
        Dim click = GetType(NotifyIcon).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        click.Invoke(f.NotifyIcon1, {EventArgs.Empty})
        Assert.True(Pump(5, Function() f.Visible And f.WindowState = FormWindowState.Normal))

        Clipboard.Clear()
        f.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.PerformClick()
        f.WindowState = FormWindowState.Minimized
        Assert.True(Pump(5, Function() Not f.Visible))
        ' While hidden in clipboard mode, new text brings the form back with the translation; the
        ' second popup item gives Timer2 10000 ms, after which the form hides again.
        Clipboard.SetText("hello")
        Assert.True(Pump(10, Function() f.Visible))
        Assert.Equal("こんにちは", f.TextBox2.Text)
        Assert.True(f.Timer2.Enabled)
        Assert.Equal(10000, f.Timer2.Interval)
        Assert.True(Pump(12, Function() Not f.Visible))
    End Sub
End Class
