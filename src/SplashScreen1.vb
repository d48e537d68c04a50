''' <summary>
''' Labels the splash screen with the assembly name and its major.minor version.
''' </summary>
Public Class SplashScreen1
    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Label1.Text = My.Application.Info.AssemblyName & " Ver" & My.Application.Info.Version.ToString(2)
    End Sub
End Class
