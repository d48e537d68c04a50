''' <summary>
''' Edits the proxy and shortcut-key values held in the shared SettingsCLS.Instance through a
''' dialog. Load copies each value into its control and fills the key list, OK copies every control
''' back before closing with an OK result, and Cancel closes without copying, so edits made in the
''' dialog are dropped.
''' </summary>
Public Class Dialog1
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        SettingsCLS.Instance.ProxyUse = Me.ProxyUse.Checked
        SettingsCLS.Instance.ProxyAddr = Me.ProxyAddr.Text
        SettingsCLS.Instance.ProxyPort = Me.ProxyPort.Text
        SettingsCLS.Instance.ProxyUserID = Me.ProxyUserID.Text
        SettingsCLS.Instance.ProxyPassword = Me.ProxyPassword.Text
        SettingsCLS.Instance.ShoutCut_Cntl = Me.Check_Cntl.Checked
        SettingsCLS.Instance.ShoutCut_Shift = Me.Check_Shift.Checked
        SettingsCLS.Instance.ShoutCut_Alt = Me.Check_Alt.Checked
        SettingsCLS.Instance.ShoutCut_Key = Me.ComboBox1.Text
        ' Everything is written to SettingsCLS.Instance before the result is set, so a caller
        ' reading OK already sees the new values.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close, OK or Cancel, and only ever sets Form1.TopMost to True, never back
        ' to False.
        If Form1.常に手前に表示するToolStripMenuItem.Checked = True Then
            Form1.TopMost = True
        End If
    End Sub

    Private Sub Dialog1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        Me.Text = "翻訳man Ver2.09"
        Me.ProxyUse.Checked = SettingsCLS.Instance.ProxyUse
        Me.ProxyAddr.Text = SettingsCLS.Instance.ProxyAddr
        Me.ProxyPort.Text = SettingsCLS.Instance.ProxyPort
        Me.ProxyUserID.Text = SettingsCLS.Instance.ProxyUserID
        Me.ProxyPassword.Text = SettingsCLS.Instance.ProxyPassword
        Me.ProxyAddr.Select()
        Me.Check_Cntl.Checked = SettingsCLS.Instance.ShoutCut_Cntl
        Me.Check_Shift.Checked = SettingsCLS.Instance.ShoutCut_Shift
        Me.Check_Alt.Checked = SettingsCLS.Instance.ShoutCut_Alt
        ' Clearing first keeps the list at 26 entries each time the dialog loads.
        Me.ComboBox1.Items.Clear()
        ' Asc("A") is 65 and Asc("Z") is 90, so each pass adds one capital letter, from "A" up to
        ' "Z".
        For i = Asc("A") To Asc("Z")
            Me.ComboBox1.Items.Add(Chr(i))
        Next
        Me.ComboBox1.Text = SettingsCLS.Instance.ShoutCut_Key
    End Sub
End Class
