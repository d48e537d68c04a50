<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ﾌﾟﾛｸｼ設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.常に手前に表示するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.文字ｻｲｽﾞを変更するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopupTimeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopupTimeToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ｸﾘｱToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.その他ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カンパウェアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.翻訳manについてToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.設定ToolStripMenuItem, Me.ｸﾘｱToolStripMenuItem, Me.その他ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(559, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ﾌﾟﾛｸｼ設定ToolStripMenuItem, Me.常に手前に表示するToolStripMenuItem, Me.文字ｻｲｽﾞを変更するToolStripMenuItem, Me.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem, Me.ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.設定ToolStripMenuItem.Text = "設定"
        '
        'ﾌﾟﾛｸｼ設定ToolStripMenuItem
        '
        Me.ﾌﾟﾛｸｼ設定ToolStripMenuItem.Name = "ﾌﾟﾛｸｼ設定ToolStripMenuItem"
        Me.ﾌﾟﾛｸｼ設定ToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ﾌﾟﾛｸｼ設定ToolStripMenuItem.Text = "ﾌﾟﾛｷｼ設定"
        '
        '常に手前に表示するToolStripMenuItem
        '
        Me.常に手前に表示するToolStripMenuItem.Name = "常に手前に表示するToolStripMenuItem"
        Me.常に手前に表示するToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.常に手前に表示するToolStripMenuItem.Text = "常に手前に表示する"
        '
        '文字ｻｲｽﾞを変更するToolStripMenuItem
        '
        Me.文字ｻｲｽﾞを変更するToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.文字ｻｲｽﾞを変更するToolStripMenuItem.Name = "文字ｻｲｽﾞを変更するToolStripMenuItem"
        Me.文字ｻｲｽﾞを変更するToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.文字ｻｲｽﾞを変更するToolStripMenuItem.Text = "文字ｻｲｽﾞを変更する"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripMenuItem1.Tag = "8"
        Me.ToolStripMenuItem1.Text = "最小"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripMenuItem2.Tag = "10"
        Me.ToolStripMenuItem2.Text = "小"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Checked = True
        Me.ToolStripMenuItem3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripMenuItem3.Tag = "12"
        Me.ToolStripMenuItem3.Text = "中"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripMenuItem4.Tag = "14"
        Me.ToolStripMenuItem4.Text = "大"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(98, 22)
        Me.ToolStripMenuItem5.Tag = "16"
        Me.ToolStripMenuItem5.Text = "最大"
        '
        'ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem
        '
        Me.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Name = "ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem"
        Me.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem.Text = "ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用する"
        '
        'ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem
        '
        Me.ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PopupTimeToolStripMenuItem1, Me.PopupTimeToolStripMenuItem2})
        Me.ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem.Name = "ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem"
        Me.ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem.Text = "ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間"
        '
        'PopupTimeToolStripMenuItem1
        '
        Me.PopupTimeToolStripMenuItem1.Checked = True
        Me.PopupTimeToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PopupTimeToolStripMenuItem1.Name = "PopupTimeToolStripMenuItem1"
        Me.PopupTimeToolStripMenuItem1.Size = New System.Drawing.Size(98, 22)
        Me.PopupTimeToolStripMenuItem1.Tag = "5"
        Me.PopupTimeToolStripMenuItem1.Text = "5秒"
        '
        'PopupTimeToolStripMenuItem2
        '
        Me.PopupTimeToolStripMenuItem2.Name = "PopupTimeToolStripMenuItem2"
        Me.PopupTimeToolStripMenuItem2.Size = New System.Drawing.Size(98, 22)
        Me.PopupTimeToolStripMenuItem2.Tag = "10"
        Me.PopupTimeToolStripMenuItem2.Text = "10秒"
        '
        'ｸﾘｱToolStripMenuItem
        '
        Me.ｸﾘｱToolStripMenuItem.Name = "ｸﾘｱToolStripMenuItem"
        Me.ｸﾘｱToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.ｸﾘｱToolStripMenuItem.Text = "クリア"
        '
        'その他ToolStripMenuItem
        '
        Me.その他ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.カンパウェアToolStripMenuItem, Me.翻訳manについてToolStripMenuItem})
        Me.その他ToolStripMenuItem.Name = "その他ToolStripMenuItem"
        Me.その他ToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.その他ToolStripMenuItem.Text = "その他"
        '
        'カンパウェアToolStripMenuItem
        '
        Me.カンパウェアToolStripMenuItem.Name = "カンパウェアToolStripMenuItem"
        Me.カンパウェアToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.カンパウェアToolStripMenuItem.Text = "カンパウェアについて"
        '
        '翻訳manについてToolStripMenuItem
        '
        Me.翻訳manについてToolStripMenuItem.Name = "翻訳manについてToolStripMenuItem"
        Me.翻訳manについてToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.翻訳manについてToolStripMenuItem.Text = "翻訳manについて"
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(6, 168)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(546, 140)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(6, 26)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(546, 140)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Tag = "first"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(107, 312)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 20)
        Me.Button2.TabIndex = 4
        Me.Button2.Tag = "JE"
        Me.Button2.Text = "日→英"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(13, 312)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 20)
        Me.Button1.TabIndex = 3
        Me.Button1.Tag = "EJ"
        Me.Button1.Text = "英→日"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'Timer4
        '
        Me.Timer4.Interval = 3000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(559, 337)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "5"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents 設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 文字ｻｲｽﾞを変更するToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents ｸﾘｱToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents その他ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 翻訳manについてToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents 常に手前に表示するToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ｸﾘｯﾌﾟﾎﾞｰﾄﾞ翻訳を利用するToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ﾎﾟｯﾌﾟｱｯﾌﾟ表示時間ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PopupTimeToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PopupTimeToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents Timer2 As Timer
    Friend WithEvents ﾌﾟﾛｸｼ設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Timer1 As Timer
    Friend WithEvents カンパウェアToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer4 As Timer
End Class
