Imports Microsoft.Win32

Namespace Windows.Settings
    ''' <summary>
    ''' Writes and removes the registry values the settings objects make their tweaks with. Missing keys are created.
    ''' </summary>
    Friend NotInheritable Class RegistryTweak
        Friend Shared Sub SetValue(root As RegistryKey, path As String, name As String, value As Object, Optional kind As RegistryValueKind = RegistryValueKind.DWord)
            Using key = root.CreateSubKey(path)
                key.SetValue(name, value, kind)
            End Using
        End Sub
        ''' <summary>
        ''' A switch stored as DWORD 1 (on) or 0 (off). Negate it for the "No..."/"Disable..." values.
        ''' </summary>
        Friend Shared Sub SetFlag(root As RegistryKey, path As String, name As String, value As Boolean)
            SetValue(root, path, name, If(value, 1, 0))
        End Sub
        Friend Shared Sub DeleteValue(root As RegistryKey, path As String, name As String)
            Using key = root.OpenSubKey(path, True)
                If key IsNot Nothing Then key.DeleteValue(name, False)
            End Using
        End Sub
    End Class
End Namespace
