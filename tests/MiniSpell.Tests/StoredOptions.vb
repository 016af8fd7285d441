''' <summary>
''' Sets the two stored options of MiniSpell for a test and puts back what was stored before.
''' </summary>
Friend Class StoredOptions
    Implements IDisposable

    ' GetSetting gives this back for a key that is not stored.
    Private Const Missing As String = vbNullChar
    Private ReadOnly oldUmlaut As String = Read("umlaut")
    Private ReadOnly oldTrayIcon As String = Read("trayicon")

    Public Sub New(ByVal umlaut As String, ByVal trayIcon As String)
        SaveSetting("MiniSpell", "settings", "umlaut", umlaut)
        SaveSetting("MiniSpell", "settings", "trayicon", trayIcon)
    End Sub

    Public Shared Function Read(ByVal key As String) As String
        Return GetSetting("MiniSpell", "settings", key, Missing)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Restore("umlaut", oldUmlaut)
        Restore("trayicon", oldTrayIcon)
    End Sub

    Private Shared Sub Restore(ByVal key As String, ByVal value As String)
        If value <> Missing Then
            SaveSetting("MiniSpell", "settings", key, value)
        ElseIf Read(key) <> Missing Then
            DeleteSetting("MiniSpell", "settings", key)
        End If
    End Sub

End Class
