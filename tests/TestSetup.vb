Imports Xunit

'the tests share the registry and the program's forms
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestSetup
    ''' <summary>
    ''' A new empty folder
    ''' </summary>
    Public Function newFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>
    ''' Pumps the forms' messages until done gives True, for at most the given seconds
    ''' </summary>
    Public Function waitFor(ByVal done As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Return done()
    End Function
End Module
