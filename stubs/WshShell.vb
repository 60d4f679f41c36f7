' Stand-in for the Windows Script Host's "Wscript.Shell" object, which has no COM to come from here.
' It has only what RndFctns calls: CreateShortcut, and a shortcut's TargetPath, WindowStyle, Arguments
' and Save. The shortcut file is plain text (its target, arguments and window style, a line each),
' not a Windows shortcut.
<Runtime.InteropServices.ProgId("Wscript.Shell")>
Public Class WshShell
    Public Function CreateShortcut(ByVal path As String) As WshShortcut
        Return New WshShortcut(path)
    End Function
End Class

Public Class WshShortcut
    Private ReadOnly myPath As String
    Public TargetPath As String = ""
    Public Arguments As String = ""
    Public WindowStyle As Integer = 1

    ''' <summary>
    ''' A shortcut at path; where that file exists its values are read from it
    ''' </summary>
    Public Sub New(ByVal path As String)
        myPath = path
        If IO.File.Exists(path) Then
            Dim lines() As String = IO.File.ReadAllLines(path)
            If lines.Length = 3 Then
                TargetPath = lines(0)
                Arguments = lines(1)
                WindowStyle = CInt(lines(2))
            End If
        End If
    End Sub

    Public Sub Save()
        IO.File.WriteAllLines(myPath, New String() {TargetPath, Arguments, CStr(WindowStyle)})
    End Sub
End Class
