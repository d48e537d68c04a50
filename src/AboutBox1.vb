''' <summary>
''' Titles the about box after Form1 and adds a fixed description below.
''' </summary>
Public Class AboutBox1
    Private Sub AboutBox1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Form1.Text
        Me.Label1.Text = Form1.Text & vbCrLf & "英語と日本語を相互に翻訳します。"
    End Sub
End Class
