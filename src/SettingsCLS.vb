Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

'//
'// 設定クラス (ファイルに保存し、次回起動時に読み込む)
'//
<Serializable()>
Public Class SettingsCLS
    ''' <summary>
    ''' The single shared settings object; loading replaces it, so references taken before a load
    ''' keep the old object.
    ''' </summary>
    Public Shared Instance As New SettingsCLS

    Public ProxyUse As Boolean
    Public ProxyAddr As String = ""
    Public ProxyPort As String = ""
    Public ProxyUserID As String = ""
    Public ProxyPassword As String = ""
    Public ShoutCut_Cntl As Boolean
    Public ShoutCut_Shift As Boolean
    Public ShoutCut_Alt As Boolean
    Public ShoutCut_Key As String = ""
    Public Top As Integer
    Public Left As Integer
    Public Width As Integer
    Public Height As Integer
    Public FontSize As Integer
    Public PopupTime As Integer

    '// 設定ファイルの場所 (ユーザーのアプリケーションデータフォルダ)
    Private Shared Function FilePath() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "honyakuman.dat")
    End Function

    Public Shared Sub SaveToBinaryFile()
        Dim uPath As String = FilePath()
        ' The folder is created first because FileMode.Create does not create missing directories;
        ' an existing file is overwritten.
        Directory.CreateDirectory(Path.GetDirectoryName(uPath))
        Using uFs As New FileStream(uPath, FileMode.Create)
            Call New BinaryFormatter().Serialize(uFs, Instance)
        End Using
    End Sub

    '// ファイルが無い場合は、初期値のまま (Width,Heightが0)
    Public Shared Sub LoadFromBinaryFile()
        Dim uPath As String = FilePath()
        ' Reset before the existence check, so a missing file leaves zeroed numbers and empty
        ' strings rather than earlier values.
        Instance = New SettingsCLS
        If Not File.Exists(uPath) Then Exit Sub
        Using uFs As New FileStream(uPath, FileMode.Open)
            ' If the file cannot be opened or deserialized, the exception leaves this method with
            ' Instance still the fresh default set above.
            Instance = DirectCast(New BinaryFormatter().Deserialize(uFs), SettingsCLS)
        End Using
    End Sub
End Class
