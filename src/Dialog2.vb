''' <summary>
''' Takes Form1's title as its own and shows a fixed note.
''' </summary>
Public Class Dialog2
    Private Sub Dialog2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = Form1.Text
        Me.Label1.Text = "このソフトはカンパウェアです。"
    End Sub
End Class
