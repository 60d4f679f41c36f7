' Provides registry and shortcut helpers. Settings are read and written under the current user's
' "Print Queue Checker" key, optionally in a subkey named by extension, while startup entries go
' in the machine-wide Run key. makeLink depends on a "folderDir" value stored earlier through
' setKey. nameToFile uses the same Windows Script Host shell object to read a shortcut's target.
Imports Microsoft.Win32
Public Module RndFctns

    Public Function getKey(ByVal key As String, Optional ByVal extension As String = "") As String
        Dim KeyName As String = "HKEY_CURRENT_USER\Software\Print Queue Checker"
        If extension <> "" Then
            KeyName &= "\" & extension
        End If

        Try
            ' Any exception, such as an unreadable key, is turned into Nothing, so callers cannot
            ' tell a failure from an absent value.
            getKey = My.Computer.Registry.GetValue(KeyName, key, Nothing)
        Catch ex As Exception
            getKey = Nothing
        End Try
    End Function

    Public Function delRunKey(ByVal key As String) As Boolean
        Using rk As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            ' True is returned only after a successful delete; a missing value raises an exception
            ' to the caller.
            rk.DeleteValue(key)
            Return True
        End Using
    End Function

    Public Function setRunKey(ByVal key As String, ByVal value As String) As Boolean
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", key, value)
        Return True
    End Function

    Public Function setKey(ByVal key As String, ByVal value As String, Optional ByVal extension As String = "") As Boolean
        Dim KeyName As String = "HKEY_CURRENT_USER\Software\Print Queue Checker"
        If extension <> "" Then
            KeyName &= "\" & extension
        End If

        My.Computer.Registry.SetValue(KeyName, key, value)

        Return True
    End Function

    Public Function getRunKey(ByVal key As String) As String
        Return My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run", key, Nothing)
    End Function

    Public Function GetFileName(ByVal FileName As String) As String
        Dim s() As String
        s = Split(FileName, "\")
        ' Takes the text after the last backslash, e.g. "C:\a\b.lnk" gives "b.lnk"; with no
        ' backslash the whole string is returned.
        GetFileName = s(UBound(s))
    End Function

    Public Function makeLink(ByVal target As String, ByVal filename As String) As Boolean
        Dim WshShell As Object, objShortcut As Object
        'Make Link
        WshShell = CreateObject("Wscript.Shell")
        ' If folderDir was never set, getKey returns Nothing and the path becomes "\" plus
        ' filename.
        objShortcut = WshShell.CreateShortcut(getKey("folderDir") & "\" & filename)
        With objShortcut
            .TargetPath = target
            ' Style 1 opens the target in a normal window.
            .WindowStyle = 1
            .Arguments = ""
            .Save()
        End With
        WshShell = Nothing
        objShortcut = Nothing

        Return True
    End Function

    Public Function nameToFile(ByVal name As String) As String
        Dim WshShell As Object, objShortcut As Object
        WshShell = CreateObject("Wscript.Shell")
        ' On an existing .lnk path, CreateShortcut loads that shortcut, so its target can be read.
        objShortcut = WshShell.CreateShortcut(name)

        'Return path
        nameToFile = objShortcut.TargetPath.ToString
        WshShell = Nothing
    End Function
End Module
