Imports honyaku_man

Public Class FormJobsTests
    Inherits FormTestBase

    <Fact>
    Public Sub Start_WithoutSettingsFile_TakesDefaults()
        ' With a fresh settings folder nothing is loaded, so these are Form1's own defaults:
        ' ToolStripMenuItem3 checked with 12-point text, and the first popup item checked with a
        ' PopupTime of 5.
        Dim f = StartForm1()
        Assert.Equal("翻訳man Ver2.09", f.Text)
        Assert.True(f.ToolStripMenuItem3.Checked)
        Assert.False(f.ToolStripMenuItem1.Checked Or f.ToolStripMenuItem5.Checked)
        Assert.Equal(12.0F, f.TextBox2.Font.Size)
        Assert.True(f.PopupTimeToolStripMenuItem1.Checked)
        Assert.False(f.PopupTimeToolStripMenuItem2.Checked)
        Assert.Equal(5, SettingsCLS.Instance.PopupTime)
    End Sub

    <Fact>
    Public Sub Settings_SavedOnClose_RestoredAtNextStart()
        Dim f = StartForm1()
        ' Item 5 and the second popup item later read back as 16 points and a PopupTime of 10, the
        ' values expected to survive a restart.
        f.ToolStripMenuItem5.PerformClick()
        f.PopupTimeToolStripMenuItem2.PerformClick()
        f.SetBounds(40, 50, 600, 400)
        ' Closing the form writes honyakuman.dat; the base class points XDG_CONFIG_HOME at
        ' ConfigDir, which is where ApplicationData resolves on Unix, so the file is checked
        ' there.
        f.Close()
        Assert.True(File.Exists(Path.Combine(ConfigDir, "honyakuman.dat")))

        ' The closed form was disposed, so the default instance is created anew and its load
        ' restores the bounds, font item 5 at 16 points and PopupTime 10.
        f = StartForm1()
        Assert.Equal(New Drawing.Rectangle(40, 50, 600, 400), f.Bounds)
        Assert.True(f.ToolStripMenuItem5.Checked)
        Assert.False(f.ToolStripMenuItem3.Checked)
        Assert.Equal(16.0F, f.TextBox1.Font.Size)
        Assert.True(f.PopupTimeToolStripMenuItem2.Checked)
        Assert.False(f.PopupTimeToolStripMenuItem1.Checked)
        Assert.Equal(10, SettingsCLS.Instance.PopupTime)

        ' Closed while hidden in the tray: the normal bounds are kept, not the minimised ones.
        f.WindowState = FormWindowState.Minimized
        ' Hiding to the tray is not immediate, so the message loop runs until the form is
        ' invisible, for up to five seconds.
        Assert.True(Pump(5, Function() Not f.Visible))
        f.Close()
        f = StartForm1()
        Assert.Equal(New Drawing.Rectangle(40, 50, 600, 400), f.Bounds)
    End Sub

    <Fact>
    Public Sub FontSize_ChecksOneItem_AndSizesBothBoxes()
        Dim f = StartForm1()
        ' Checking one size item unchecks the old one, sets the fonts of both boxes and stores the
        ' size in FontSize, here 10.
        f.ToolStripMenuItem2.PerformClick()
        Assert.True(f.ToolStripMenuItem2.Checked)
        Assert.False(f.ToolStripMenuItem3.Checked)
        Assert.Equal(10.0F, f.TextBox1.Font.Size)
        Assert.Equal(10.0F, f.TextBox2.Font.Size)
        Assert.Equal(10, SettingsCLS.Instance.FontSize)
    End Sub

    <Fact>
    Public Sub AlwaysOnTop_Toggles_AndComesBackAfterProxyDialog()
        Dim f = StartForm1()
        f.常に手前に表示するToolStripMenuItem.PerformClick()
        Assert.True(f.常に手前に表示するToolStripMenuItem.Checked)
        Assert.True(f.TopMost)

        Dim dialog = Forms.Dialog1
        Dim topMostWhileOpen As Boolean = True
        ' The dialog is modal, so the menu click below blocks; this queued call runs inside the
        ' dialog's message loop, records TopMost and cancels.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            topMostWhileOpen = f.TopMost
                                            dialog.Cancel_Button.PerformClick()
                                        End Sub))
        f.ﾌﾟﾛｸｼ設定ToolStripMenuItem.PerformClick()
        ' TopMost is off while the dialog is open and back on once it closes, so the dialog is not
        ' hidden behind the form.
        Assert.False(topMostWhileOpen)
        Assert.True(f.TopMost)

        f.常に手前に表示するToolStripMenuItem.PerformClick()
        Assert.False(f.常に手前に表示するToolStripMenuItem.Checked)
        Assert.False(f.TopMost)
    End Sub

    <Fact>
    Public Sub Clear_EmptiesBothBoxes_AndTheClipboardInClipboardMode()
        Dim f = StartForm1()
        f.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.PerformClick()
        Clipboard.SetText("copied")
        f.TextBox1.Text = "copied"
        f.TextBox2.Text = "result"
        ' Clipboard mode is turned on first so that Clear also empties the clipboard, not just
        ' both boxes.
        f.ｸﾘｱToolStripMenuItem.PerformClick()
        Assert.Equal("", f.TextBox1.Text)
        Assert.Equal("", f.TextBox2.Text)
        Assert.Equal("", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ProxyDialog_OkSavesTheFields_CancelKeepsTheOldOnes()
        Dim f = StartForm1()
        Dim dialog = Forms.Dialog1
        ' Fills in the dialog from within its modal loop and presses OK, which copies every field
        ' into SettingsCLS.Instance.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            dialog.ProxyUse.Checked = True
                                            dialog.ProxyAddr.Text = "proxy.test"
                                            dialog.ProxyPort.Text = "3128"
                                            dialog.ProxyUserID.Text = "alice"
                                            dialog.ProxyPassword.Text = "secret"
                                            dialog.OK_Button.PerformClick()
                                        End Sub))
        f.ﾌﾟﾛｸｼ設定ToolStripMenuItem.PerformClick()
        Assert.True(SettingsCLS.Instance.ProxyUse)
        Assert.Equal("proxy.test", SettingsCLS.Instance.ProxyAddr)
        Assert.Equal("3128", SettingsCLS.Instance.ProxyPort)
        Assert.Equal("alice", SettingsCLS.Instance.ProxyUserID)
        Assert.Equal("secret", SettingsCLS.Instance.ProxyPassword)

        Dim shownUser As String = Nothing
        ' Reopening shows the saved user ID; edits followed by Cancel leave Instance as it was
        ' saved.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            shownUser = dialog.ProxyUserID.Text
                                            dialog.ProxyAddr.Text = "other.test"
                                            dialog.ProxyUse.Checked = False
                                            dialog.Cancel_Button.PerformClick()
                                        End Sub))
        f.ﾌﾟﾛｸｼ設定ToolStripMenuItem.PerformClick()
        Assert.Equal("alice", shownUser)
        Assert.True(SettingsCLS.Instance.ProxyUse)
        Assert.Equal("proxy.test", SettingsCLS.Instance.ProxyAddr)
    End Sub

    <Fact>
    Public Sub AboutAndDonationwareDialogs_ShowTheirText_AndCloseWithOk()
        Dim f = StartForm1()
        Dim aboutText As String = Nothing, noteText As String = Nothing
        ' Each dialog is modal, so its label text is captured from inside, before OK closes it.
        f.BeginInvoke(New MethodInvoker(Sub()
                                            aboutText = Forms.AboutBox1.Label1.Text
                                            Forms.AboutBox1.OK_Button.PerformClick()
                                        End Sub))
        f.翻訳manについてToolStripMenuItem.PerformClick()
        f.BeginInvoke(New MethodInvoker(Sub()
                                            noteText = Forms.Dialog2.Label1.Text
                                            Forms.Dialog2.OK_Button.PerformClick()
                                        End Sub))
        f.カンパウェアToolStripMenuItem.PerformClick()
        ' The about label starts with the form title; the note must mention カンパウェア.
        Assert.Contains(f.Text, aboutText)
        Assert.Contains("カンパウェア", noteText)
        Assert.False(Forms.AboutBox1.Visible Or Forms.Dialog2.Visible)
    End Sub
End Class
