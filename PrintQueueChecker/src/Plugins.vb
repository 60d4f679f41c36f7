''' <summary>
''' Holds the program's one Plugins instance, shared by QueueApp and Options
''' </summary>
Public Module Globals
    Public Plugins As New PrintQueueChecker.Plugins
End Module

''' <summary>
''' Finds the plugins, the classes that implement PluginInterface.IPlugin, in the assemblies of a folder
''' </summary>
Public Class Plugins
    Public AvailablePlugins As New Types.AvailablePlugins

    ''' <summary>
    ''' Loads each assembly in path and adds an AvailablePlugin for every plugin class in it
    ''' </summary>
    ''' <remarks>An assembly already in AvailablePlugins is passed over, so the plugins found before keep their host</remarks>
    Public Sub findPlugins(ByVal path As String)
        For Each file As String In IO.Directory.GetFiles(path, "*.dll")
            If AvailablePlugins.Find(file) IsNot Nothing Then Continue For
            Try
                For Each t As Type In Reflection.Assembly.LoadFrom(file).GetTypes()
                    If t.IsClass AndAlso Not t.IsAbstract AndAlso GetType(PluginInterface.IPlugin).IsAssignableFrom(t) Then
                        Dim found As New Types.AvailablePlugin
                        found.Instance = Activator.CreateInstance(t)
                        found.AssemblyPath = file
                        AvailablePlugins.Add(found)
                    End If
                Next
            Catch ex As Exception
                'not an assembly, or one whose types cannot be loaded: it holds no plugin
            End Try
        Next
    End Sub
End Class
