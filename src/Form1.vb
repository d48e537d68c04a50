' Runs a small translator window that posts the text in TextBox1 to a web translation page and
' shows the result, cut from the returned HTML, in TextBox2. Translation starts from the two
' buttons, whose Tag gives the language pair. It also starts from Timer1 polling the clipboard or
' Timer3 polling a shortcut key; these pass an empty pair, so TranslateModeCheck picks one. Window
' bounds, font size and popup time live in SettingsCLS.Instance: Load reads them back, the menu
' handlers update them and FormClosing writes them out. Minimizing hides the window behind
' NotifyIcon1, and a result that arrives while it is hidden shows the window until Timer2 hides it
' again.
Imports System.IO
Imports System.Web

Public Class Form1
    ''' <summary>
    ''' GetUnixTime stamp set at load and moved forward on each request, so the "tm" field sent is
    ''' the gap since the previous request, or since load for the first one.
    ''' </summary>
    Private onloadTime As Long
    Private _Count As Integer
    Private Sub Form1_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If 常に手前に表示するToolStripMenuItem.Checked Then Me.TopMost = True
    End Sub
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    '//
    '// フォームクロースイベント
    '//
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Minimised to the tray (or maximised), the form's own bounds are not the ones to restore,
        ' so its normal bounds are saved.
        Dim uBounds As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
        SettingsCLS.Instance.Top = uBounds.Top
        SettingsCLS.Instance.Left = uBounds.Left
        SettingsCLS.Instance.Width = uBounds.Width
        SettingsCLS.Instance.Height = uBounds.Height
        SettingsCLS.SaveToBinaryFile()
    End Sub
    '//
    '// フォームロードイベント
    '//
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Enabled = False
        Timer2.Enabled = False
        Timer3.Enabled = False
        Timer4.Enabled = False
        _Count = 0

        ' Tag of each font-size item holds its point size, and Tag of each popup-time item holds
        ' its seconds; both arrays are indexed by position.
        Dim FontSizeMenuItem As ToolStripMenuItem() = GetControlArrayByName(Me, "ToolStripMenuItem")
        Dim TimeMenuItem As ToolStripMenuItem() = GetControlArrayByName(Me, "PopupTimeToolStripMenuItem")
        Me.Text = "翻訳man Ver2.09"
        Call SettingsCLS.LoadFromBinaryFile()
        ' Width and height both 0 are taken as no saved bounds, so the form is centred and the
        ' defaults are used: the third font-size item and the first popup-time item.
        If SettingsCLS.Instance.Width = 0 And SettingsCLS.Instance.Height = 0 Then
            StartPosition = FormStartPosition.CenterScreen
            For i As Integer = 0 To UBound(FontSizeMenuItem)
                FontSizeMenuItem(i).Checked = False
            Next
            FontSizeMenuItem(2).Checked = True
            TextBox1.Font = New Font(TextBox1.Font.FontFamily, CSng(FontSizeMenuItem(2).Tag), TextBox1.Font.Style)
            TextBox2.Font = New Font(TextBox2.Font.FontFamily, CSng(FontSizeMenuItem(2).Tag), TextBox2.Font.Style)
            SettingsCLS.Instance.FontSize = CInt(FontSizeMenuItem(2).Tag)
            TimeMenuItem(0).Checked = True
            TimeMenuItem(1).Checked = False
            SettingsCLS.Instance.PopupTime = CInt(TimeMenuItem(0).Tag)
        Else
            StartPosition = FormStartPosition.Manual
            Me.Top = SettingsCLS.Instance.Top
            Me.Left = SettingsCLS.Instance.Left
            Me.Width = SettingsCLS.Instance.Width
            Me.Height = SettingsCLS.Instance.Height
            For i As Integer = 0 To UBound(FontSizeMenuItem)
                ' Tag is an Object, so this is a late-bound comparison with the stored integer; an
                ' item is ticked only when its Tag equals the saved value.
                If FontSizeMenuItem(i).Tag = SettingsCLS.Instance.FontSize Then
                    FontSizeMenuItem(i).Checked = True
                Else
                    FontSizeMenuItem(i).Checked = False
                End If
            Next
            TextBox1.Font = New Font(TextBox1.Font.FontFamily, SettingsCLS.Instance.FontSize, TextBox1.Font.Style)
            TextBox2.Font = New Font(TextBox2.Font.FontFamily, SettingsCLS.Instance.FontSize, TextBox2.Font.Style)
            For i As Integer = 0 To UBound(TimeMenuItem)
                If TimeMenuItem(i).Tag = SettingsCLS.Instance.PopupTime Then
                    TimeMenuItem(i).Checked = True
                Else
                    TimeMenuItem(i).Checked = False
                End If
            Next
        End If
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' Starting point for the "tm" gap computed in WordTranslate.
        onloadTime = GetUnixTime(Date.Now)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click
        ' Tag of Button1 and Button2 is the language pair sent as "lp".
        Dim uTranType As String = CStr(CType(sender, Button).Tag)
        Call WordTranslate(uTranType)
    End Sub
    Private Sub WordTranslate(uTranType As String)
        _Count += 1
        '//
        '// クリップボードが、空の場合,既に前回と同じクリップボード内容の場合は終了
        '//
        If ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Checked Then
            Dim uClipText As String = Clipboard.GetText(TextDataFormat.UnicodeText)
            ' In clipboard mode an empty clipboard, or one matching TextBox1 ignoring case, ends
            ' the call. This keeps Timer1 from re-posting the same text on every tick.
            If Len(uClipText) = 0 Then Exit Sub
            If StrComp(TextBox1.Text, uClipText, CompareMethod.Text) = 0 Then Exit Sub
            TextBox1.Text = uClipText
        End If
        ' An empty pair, as passed by Timer1 and Timer3, is guessed from the text itself.
        If uTranType = "" Then uTranType = TranslateModeCheck(TextBox1.Text)
        Dim uEnc As System.Text.Encoding = System.Text.Encoding.UTF8
        Dim uStrCode As String = ""
        ' Hashtable gives no key order, so the fields go into the body in no set order; the server
        ' gets them as a form either way.
        Dim uSHash As New Hashtable
        uSHash("lp") = uTranType
        uSHash("lpf") = ""
        uSHash("rt") = ""
        uSHash("translatedText") = ""
        ' Example: onloadTime 100 and now 130 send tm "30" and leave onloadTime at 130 for the
        ' next call.
        Dim uTime As Long = GetUnixTime(Date.Now) - onloadTime
        onloadTime += uTime
        uSHash("tm") = uTime.ToString
        uSHash("tlt") = "english"
        uSHash("prtRt") = ""
        ' originalText is the only field URL-encoded, as UTF-8; the others are fixed ASCII values
        ' or the pair.
        uSHash("originalText") = HttpUtility.UrlEncode(TextBox1.Text, uEnc)
        uSHash("sentenceStyle") = "spoken"
        uSHash("languagePairFin") = uTranType
        uSHash("audioTextAreald") = "originalTextArea"
        uSHash("maxLimit") = "500"
        uSHash("audioDownloadUrl") = "https://translate.weblio.jp/tts?query="
        uSHash("spellCheckKey") = "SPELL_CHECK_KEY_PLACEHOLDER"
        For Each uKey As String In uSHash.Keys
            uStrCode += String.Format("{0}={1}&", uKey, uSHash(uKey))
        Next
        ' Body is "key=value&" for each field, trailing '&' included; ASCII is enough because the
        ' encoded text holds only ASCII characters.
        Dim uPostDataBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(uStrCode)

        '重要 TLS1.1以上を許可する(Winsock error対策)
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        ' Environment variable TRANSLATE_URL, when set, replaces the default endpoint.
        Dim uReq As Net.HttpWebRequest = DirectCast(Net.WebRequest.Create(If(Environment.GetEnvironmentVariable("TRANSLATE_URL"), "https://translate.weblio.jp/")), Net.HttpWebRequest)

        Dim uRes As String
        Try
            ' Proxy is built from the settings each call, with the user ID and password as its
            ' credentials.
            If SettingsCLS.Instance.ProxyUse Then
                Dim uWebProxy As New Net.WebProxy("http://" & SettingsCLS.Instance.ProxyAddr & ":" & SettingsCLS.Instance.ProxyPort)
                uWebProxy.Credentials = New Net.NetworkCredential(SettingsCLS.Instance.ProxyUserID, SettingsCLS.Instance.ProxyPassword)
                uReq.Proxy = uWebProxy
            End If
            uReq.Method = "POST"  'HTTP POST
            uReq.ContentType = "application/x-www-form-urlencoded"
            uReq.ContentLength = uPostDataBytes.Length

            ' Request body must be written and closed before GetResponse, and ContentLength must
            ' equal the byte count written.
            Dim uWebStream As Stream = uReq.GetRequestStream()
            uWebStream.Write(uPostDataBytes, 0, uPostDataBytes.Length)
            uWebStream.Close()
            Dim uWebRes As Stream = uReq.GetResponse().GetResponseStream()
            Dim uWebRdr As New System.IO.StreamReader(uWebRes, uEnc)
            uRes = uWebRdr.ReadToEnd()
            uWebRdr.Close()
            uWebRes.Close()
        Catch ex As Exception When TypeOf ex Is Net.WebException Or TypeOf ex Is UriFormatException
            ' A network failure, an error status or a proxy address and port that make no URI
            ' is shown in place of the translation, and the click or tick handler goes on.
            TextBox2.Text = ex.Message
            Exit Sub
        End Try
        Dim uLen As Integer = Len(uRes)
        ' Both markers must match the page's HTML byte for byte. If either marker is missing,
        ' TextBox2 keeps its old text without any error.
        Dim uSWStr As String = "<input type=""hidden"" name=""translatedText"" value="""
        Dim uEWStr As String = """ id=translatedText>"
        Dim uP As Integer = InStr(uRes, uSWStr)
        If uP > 0 Then
            ' Text starts just after the start marker. Example: marker found at 10 with length 50
            ' gives position 60. Mid clamps the length to what is left of the page.
            Dim uStr As String = Mid(uRes, uP + Len(uSWStr), uLen - uP + Len(uSWStr))
            Dim uEP As Integer = InStr(uStr, uEWStr)
            ' A start marker with no end marker leaves TextBox2 unchanged.
            If uEP = 0 Then Exit Sub
            uStr = Mid(uStr, 1, uEP - 1)
            ' The page encodes line breaks in the attribute value as &#010;. They become CRLF
            ' so the multiline TextBox shows them as breaks, and the other entities (&amp;,
            ' &quot;, &#39; …) are decoded.
            uStr = Replace(uStr, "&#010;", vbCrLf)
            uStr = HttpUtility.HtmlDecode(uStr)
            TextBox2.Text = uStr
            ' When the form is hidden in the tray, the result pops up and Timer2 hides it
            ' again after the popup time chosen in the menu, in seconds.
            If Me.Visible = False Then
                Me.TopMost = Me.TopMost
                Me.Visible = True
                Me.WindowState = FormWindowState.Normal
                Timer2.Interval = SettingsCLS.Instance.PopupTime * 1000
                Timer2.Start()
            End If
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all five font-size items; the clicked item's Tag sets the size of both
    ''' boxes and is saved.
    ''' </summary>
    Private Sub FontSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click, ToolStripMenuItem2.Click, ToolStripMenuItem3.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click
        Dim ClickItem As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim FontSizeMenuItem As ToolStripMenuItem() = GetControlArrayByName(Me, "ToolStripMenuItem")
        For i As Integer = 0 To UBound(FontSizeMenuItem)
            ' Items are unticked by Tag value, not by identity, and the clicked item is ticked
            ' after the loop.
            If Not FontSizeMenuItem(i).Tag = ClickItem.Tag Then
                FontSizeMenuItem(i).Checked = False
            End If
        Next
        ClickItem.Checked = True
        TextBox1.Font = New Font(TextBox1.Font.FontFamily, CSng(ClickItem.Tag), TextBox1.Font.Style)
        TextBox2.Font = New Font(TextBox2.Font.FontFamily, CSng(ClickItem.Tag), TextBox2.Font.Style)
        SettingsCLS.Instance.FontSize = CInt(ClickItem.Tag)
    End Sub
    Private Sub 翻訳manについてToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 翻訳manについてToolStripMenuItem.Click
        ' TopMost is dropped so the modal dialog is not covered; Form1_Activated sets it again
        ' when the form regains focus.
        If 常に手前に表示するToolStripMenuItem.Checked Then Me.TopMost = False
        AboutBox1.ShowDialog()
    End Sub
    Private Sub NotifyIcon1_Click(sender As Object, e As EventArgs) Handles NotifyIcon1.Click
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
        Me.Activate()
    End Sub
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Space between TextBox1's top and the buttons is split into two boxes with a 2-pixel gap.
        ' Example: uH 210 gives heights of 100 each, and TextBox2 starts 102 below TextBox1.
        Dim uH As Integer = Button1.Top - TextBox1.Top
        TextBox1.Height = CInt(uH / 2 - 5)
        TextBox2.Height = CInt(uH / 2 - 5)
        TextBox2.Top = TextBox1.Top + TextBox1.Height + 2
        ' Minimizing hides the window behind the tray icon, and NotifyIcon1_Click brings it back.
        ' While the icon shows, the window is being brought back from the tray (under Mono it
        ' still reads as minimized then), so it is not hidden again.
        If Me.WindowState = FormWindowState.Minimized And Not NotifyIcon1.Visible Then
            NotifyIcon1.Text = "翻訳man Ver2.09"
            NotifyIcon1.Visible = True
            Me.Visible = False
        End If
    End Sub

    Private Sub ｸﾘｱToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ｸﾘｱToolStripMenuItem.Click
        ' Clipboard is cleared too in clipboard mode; otherwise the next Timer1 tick would bring
        ' the same text straight back.
        If ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Checked Then Clipboard.Clear()
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub
    Private Sub 常に手前に表示するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 常に手前に表示するToolStripMenuItem.Click
        常に手前に表示するToolStripMenuItem.Checked = Not 常に手前に表示するToolStripMenuItem.Checked
        Me.TopMost = Not Me.TopMost
    End Sub

    Private Sub ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Click
        ' ReadOnly is set from the old tick state before the toggle, so TextBox1 is read-only
        ' exactly while clipboard mode is on, and Timer1 runs only then.
        TextBox1.ReadOnly = Not ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Checked
        ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Checked = Not ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Checked
        Timer1.Enabled = ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Checked
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub

    ''' <summary>
    ''' Popup-time items act as a radio pair; the clicked Tag, in seconds, is saved for Timer2.
    ''' </summary>
    Private Sub PopupTimeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PopupTimeToolStripMenuItem1.Click, PopupTimeToolStripMenuItem2.Click
        PopupTimeToolStripMenuItem1.Checked = False
        PopupTimeToolStripMenuItem2.Checked = False
        Dim ClickItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ClickItem.Checked = True
        SettingsCLS.Instance.PopupTime = CInt(ClickItem.Tag)
    End Sub

    ''' <summary>
    ''' NotifyIcon1 was never hidden during the popup, so the minimize here does not trigger the
    ''' tray logic in SizeChanged again, and the icon still restores the window.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Me.TopMost = False
        Me.Visible = False
        Me.WindowState = FormWindowState.Minimized
        Timer2.Stop()
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
    End Sub

    Private Sub ﾌﾟﾛｸｼ設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ﾌﾟﾛｸｼ設定ToolStripMenuItem.Click
        If 常に手前に表示するToolStripMenuItem.Checked Then Me.TopMost = False
        Dialog1.ShowDialog()
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Dim bCntl As Boolean = False
        Dim bShift As Boolean = False
        Dim bKey As Boolean = False
        ' GetAsyncKeyState returns a negative value while the key is held down; only the left
        ' Shift and Ctrl keys are checked.
        If GetAsyncKeyState(Keys.LShiftKey) < 0 Then bShift = True
        If GetAsyncKeyState(Keys.LControlKey) < 0 Then bCntl = True
        If SettingsCLS.Instance.ShoutCut_Key <> "" Then
            ' Asc of the stored character is used as the virtual-key code, which matches for
            ' upper-case letters and digits.
            If GetAsyncKeyState(Asc(SettingsCLS.Instance.ShoutCut_Key)) < 0 Then bKey = True
        End If
        ' Ctrl and Shift must match the saved flags exactly, so an extra modifier held down blocks
        ' the shortcut.
        If SettingsCLS.Instance.ShoutCut_Cntl = bCntl And SettingsCLS.Instance.ShoutCut_Shift = bShift And bKey Then
            Call WordTranslate("")
        End If
    End Sub
    ''' <summary>
    ''' Returns "EJ" unless one of the first five characters is not an ASCII letter, which gives
    ''' "JE". Example: "Hello" gives "EJ" and "a cat" gives "JE" because of the space; an empty
    ''' string gives "EJ".
    ''' </summary>
    Private Function TranslateModeCheck(ByVal _word As String) As String
        Dim uRet As String = "EJ" '// 基本は,英語→日本語
        If Len(_word) <> 0 Then
            For i As Integer = 1 To 5
                If i > Len(_word) Then Exit For
                Dim uCode As Integer = Asc(Mid(_word, i, 1))
                If Not ((65 <= uCode And uCode <= 90) Or (97 <= uCode And uCode <= 122)) Then
                    uRet = "JE"
                End If
            Next i
        End If
        Return uRet
    End Function

    ''' <summary>
    ''' Enabled only while clipboard mode is ticked; each tick retranslates only when the clipboard
    ''' changed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        WordTranslate("")
    End Sub

    Private Sub カンパウェアToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles カンパウェアToolStripMenuItem.Click
        If 常に手前に表示するToolStripMenuItem.Checked Then Me.TopMost = False
        Dialog2.ShowDialog()
    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click
        ' While the Tag is "first", a click empties the box and resets the Tag, so later clicks
        ' keep what was typed.
        If TextBox1.Tag = "first" Then
            TextBox1.Text = ""
            TextBox1.Tag = ""
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        ' Closes the splash screen once and stops the timer so the tick does not repeat.
        SplashScreen1.Close()
        Timer4.Enabled = False
    End Sub
End Class
