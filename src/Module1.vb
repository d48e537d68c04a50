''' <summary>
''' Holds shared helpers: a Windows API key-state query, a recursive menu search that gathers items
''' named name1, name2, … in order, and conversion of a date to Unix seconds.
''' </summary>
Module Module1
    '// キーの状態を取得する (Windows API)
    Public Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    '//
    '// フォームのメニューから name & 1, name & 2, … という名前の項目を順に集める
    '//
    Public Function GetControlArrayByName(ByVal _form As Form, ByVal _name As String) As ToolStripMenuItem()
        Dim uList As New List(Of ToolStripMenuItem)
        Do
            ' Numbering starts at 1 and stops at the first missing number, so with x1, x2 and x4
            ' only x1 and x2 come back.
            Dim uItem As ToolStripMenuItem = FindMenuItem(_form.MainMenuStrip.Items, _name & (uList.Count + 1))
            If uItem Is Nothing Then Exit Do
            uList.Add(uItem)
        Loop
        Return uList.ToArray()
    End Function

    Private Function FindMenuItem(ByVal _items As ToolStripItemCollection, ByVal _name As String) As ToolStripMenuItem
        For Each uItem As ToolStripItem In _items
            If TypeOf uItem Is ToolStripMenuItem Then
                If uItem.Name = _name Then Return uItem
                ' Depth-first: an item's submenus are searched before its later siblings, and the
                ' first match wins.
                Dim uFound As ToolStripMenuItem = FindMenuItem(DirectCast(uItem, ToolStripMenuItem).DropDownItems, _name)
                If uFound IsNot Nothing Then Return uFound
            End If
        Next
        Return Nothing
    End Function

    '// 1970-01-01 (UTC) からの秒数
    Public Function GetUnixTime(ByVal _date As Date) As Long
        Return New DateTimeOffset(_date).ToUnixTimeSeconds()
    End Function
End Module
