Imports honyaku_man

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 and its dialogs through their default instances, as the program does. Each test
''' keeps the settings file in a folder of its own.
''' </summary>
Public MustInherit Class FormTestBase
    Implements IDisposable

    Protected ReadOnly ConfigDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Protected Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ConfigDir)
    End Sub

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Friend Shared ReadOnly Property Forms As Global.honyaku_man.My.MyProject.MyForms
        Get
            Return Global.honyaku_man.My.MyProject.Forms
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Form1 = Nothing
        Forms.Dialog1 = Nothing
        Forms.Dialog2 = Nothing
        Forms.AboutBox1 = Nothing
        Environment.SetEnvironmentVariable("TRANSLATE_URL", Nothing)
        If Directory.Exists(ConfigDir) Then Directory.Delete(ConfigDir, True)
    End Sub

    Protected Shared Function StartForm1() As Form1
        Dim f = Forms.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>Runs the message loop for up to seconds, or until done holds.</summary>
    Protected Shared Function Pump(seconds As Double, Optional done As Func(Of Boolean) = Nothing) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        While Date.Now < deadline AndAlso Not (done IsNot Nothing AndAlso done())
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return done IsNot Nothing AndAlso done()
    End Function
End Class
