<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog1))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ProxyUserID = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProxyPassword = New System.Windows.Forms.MaskedTextBox()
        Me.ProxyUse = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProxyPort = New System.Windows.Forms.TextBox()
        Me.ProxyAddr = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Check_Alt = New System.Windows.Forms.CheckBox()
        Me.Check_Shift = New System.Windows.Forms.CheckBox()
        Me.Check_Cntl = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(206, 138)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ProxyUserID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ProxyPassword)
        Me.GroupBox1.Controls.Add(Me.ProxyUse)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ProxyPort)
        Me.GroupBox1.Controls.Add(Me.ProxyAddr)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 122)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "プロキシ サーバー"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "ユーザーＩＤ:"
        '
        'ProxyUserID
        '
        Me.ProxyUserID.Location = New System.Drawing.Point(71, 65)
        Me.ProxyUserID.Name = "ProxyUserID"
        Me.ProxyUserID.Size = New System.Drawing.Size(118, 19)
        Me.ProxyUserID.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "パスワード:"
        '
        'ProxyPassword
        '
        Me.ProxyPassword.Location = New System.Drawing.Point(71, 90)
        Me.ProxyPassword.Name = "ProxyPassword"
        Me.ProxyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.ProxyPassword.Size = New System.Drawing.Size(118, 19)
        Me.ProxyPassword.TabIndex = 5
        '
        'ProxyUse
        '
        Me.ProxyUse.AutoSize = True
        Me.ProxyUse.Location = New System.Drawing.Point(15, 18)
        Me.ProxyUse.Name = "ProxyUse"
        Me.ProxyUse.Size = New System.Drawing.Size(191, 16)
        Me.ProxyUse.TabIndex = 1
        Me.ProxyUse.Text = "接続にプロキシ サーバーを使用する"
        Me.ProxyUse.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(194, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "ポート:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "アドレス:"
        '
        'ProxyPort
        '
        Me.ProxyPort.Location = New System.Drawing.Point(235, 39)
        Me.ProxyPort.Name = "ProxyPort"
        Me.ProxyPort.Size = New System.Drawing.Size(49, 19)
        Me.ProxyPort.TabIndex = 3
        '
        'ProxyAddr
        '
        Me.ProxyAddr.Location = New System.Drawing.Point(71, 40)
        Me.ProxyAddr.Name = "ProxyAddr"
        Me.ProxyAddr.Size = New System.Drawing.Size(118, 19)
        Me.ProxyAddr.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.Check_Alt)
        Me.GroupBox2.Controls.Add(Me.Check_Shift)
        Me.GroupBox2.Controls.Add(Me.Check_Cntl)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(189, 66)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "翻訳を開始するﾎｯﾄｷｰ"
        Me.GroupBox2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(103, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(51, 20)
        Me.ComboBox1.TabIndex = 3
        '
        'Check_Alt
        '
        Me.Check_Alt.AutoSize = True
        Me.Check_Alt.Location = New System.Drawing.Point(103, 40)
        Me.Check_Alt.Name = "Check_Alt"
        Me.Check_Alt.Size = New System.Drawing.Size(55, 16)
        Me.Check_Alt.TabIndex = 2
        Me.Check_Alt.Text = "Altｷｰ"
        Me.Check_Alt.UseVisualStyleBackColor = True
        Me.Check_Alt.Visible = False
        '
        'Check_Shift
        '
        Me.Check_Shift.AutoSize = True
        Me.Check_Shift.Location = New System.Drawing.Point(15, 40)
        Me.Check_Shift.Name = "Check_Shift"
        Me.Check_Shift.Size = New System.Drawing.Size(76, 16)
        Me.Check_Shift.TabIndex = 1
        Me.Check_Shift.Text = "左Shiftｷｰ"
        Me.Check_Shift.UseVisualStyleBackColor = True
        '
        'Check_Cntl
        '
        Me.Check_Cntl.AutoSize = True
        Me.Check_Cntl.Location = New System.Drawing.Point(15, 18)
        Me.Check_Cntl.Name = "Check_Cntl"
        Me.Check_Cntl.Size = New System.Drawing.Size(73, 16)
        Me.Check_Cntl.TabIndex = 0
        Me.Check_Cntl.Text = "左Cntlｷｰ"
        Me.Check_Cntl.UseVisualStyleBackColor = True
        '
        'Dialog1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(364, 172)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialog1"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Cancel_Button As Button
    Friend WithEvents OK_Button As Button
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ProxyPassword As MaskedTextBox
    Friend WithEvents ProxyUse As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ProxyPort As TextBox
    Friend WithEvents ProxyAddr As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ProxyUserID As MaskedTextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Check_Alt As CheckBox
    Friend WithEvents Check_Shift As CheckBox
    Friend WithEvents Check_Cntl As CheckBox
    Friend WithEvents ComboBox1 As ComboBox
End Class
