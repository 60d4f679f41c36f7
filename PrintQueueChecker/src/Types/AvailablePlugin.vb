Namespace Types

    ''' <summary>
    ''' A plugin found by the Plugins class: the loaded plugin object and the assembly it came from
    ''' </summary>
    ''' <seealso cref="PrintQueueChecker.Types.AvailablePlugins">AvailablePlugins</seealso>
    Public Class AvailablePlugin
        Public Instance As PluginInterface.IPlugin
        Public AssemblyPath As String
    End Class

End Namespace
