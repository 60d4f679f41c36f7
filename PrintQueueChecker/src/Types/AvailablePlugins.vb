Namespace Types

    ''' <summary>
    ''' This class can be used to create a simple dynamic collection of AvailablePlugin 
    ''' (see: PrintQueueChecker.Types.AvailablePlugin) class objects
    ''' </summary>
    ''' <remarks>Intended to be associated with the Plugins class of the PrinterQueueChecker project</remarks>
    ''' <seealso cref="PrintQueueChecker.Types.AvailablePlugin">AvailablePlugin</seealso>
    Public Class AvailablePlugins
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' Add an AvailablePlugin instance to this AvailablePlugins collection
        ''' </summary>
        ''' <param name="pluginToAdd">AvailablePlugin object to add to AvailablePlugins</param>
        ''' <returns>Value 1</returns>
        Public Function Add(ByVal pluginToAdd As AvailablePlugin)
            ' Always returns 1, not the new item's index, so callers cannot use the result to
            ' locate the plugin.
            List.Add(pluginToAdd)
            Return 1
        End Function

        ''' <summary>
        ''' Remove an AvailablePlugin instance from this AvailablePlugins collection
        ''' </summary>
        ''' <param name="pluginToAdd">AvailablePlugin object to remove from AvailablePlugins</param>
        ''' <returns>Value 1</returns>
        Public Function Remove(ByVal pluginToAdd As AvailablePlugin)
            List.Remove(pluginToAdd)
            Return 1
        End Function

        ''' <summary>
        ''' Find a plugin by either name or filesystem path
        ''' </summary>
        ''' <param name="pluginNameOrPath">Filesystem path or name of an AvailablePlugin object to find in AvailablePlugins</param>
        ''' <returns>Instance of AvailablePlugin if found, otherwise nothing</returns>
        Public Function Find(ByVal pluginNameOrPath As String) As AvailablePlugin
            ' Stays Nothing when the collection is empty or nothing matches.
            Dim foundPlugin As AvailablePlugin = Nothing
            For Each pc As AvailablePlugin In List
                ' Or evaluates both sides, so Instance is read for every entry. Matching is exact
                ' and case-sensitive, and the loop does not stop early, so the last matching
                ' plugin wins.
                If pc.Instance.Name.Equals(pluginNameOrPath) Or pc.AssemblyPath.Equals(pluginNameOrPath) Then
                    foundPlugin = pc
                End If
            Next
            Return foundPlugin
        End Function

    End Class

End Namespace
