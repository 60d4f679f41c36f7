Imports System.Collections.Generic

''' <summary>
''' To enable the controll functions in the plugin to pass data between each other by name  reference across the interface.
''' </summary>
''' <remarks>All active plugins are aware of each other by reference but not neccessary of the underlying data or data filters.</remarks>
Public Interface IPluginHost
    ''' <summary>
    ''' Returns a unique string to allow saving of user defined information outside the formsApp
    ''' </summary>
    ''' <param name="plugin">The plugin to containing the key</param>
    ''' <param name="keyname">The user defined key to return the value for in the format, plugin.name+keyname.toString</param>
    ''' <returns>String combining the plugin name and keyname</returns>
    Function getPluginKey(ByVal plugin As IPlugin, ByVal keyname As String) As String
    ''' <summary>
    ''' Returns a unique string to allow saving of user defined information outside the formsApp
    ''' </summary>
    ''' <param name="plugin">The plugin to containing the key</param>
    ''' <param name="keyname">The user defined key in the format, plugin.name+keyname.toString</param>
    ''' <param name="keyVal">The user defined value to be stored at the above path</param>
    ''' <returns>String combining the plugin name and keyname</returns>
    Function setPluginKey(ByVal plugin As IPlugin, ByVal keyname As String, ByVal keyVal As String) As String
    ''' <summary>
    ''' Gets or sets the value in the generalised data structure (IDictionary(Of IPlugin,List(Of objects)
    ''' </summary>
    ''' <param name="filter">If only one value is to be returned then the filter is the key, else the file type is used.
    ''' Optional, usually getting, if no argument is passed then the full data structure is returned.</param>
    ''' <value>Used by certain plugins to obtain the loaded data, should always contain at least one defined object even if Nothing</value>
    ''' <returns>Currently it is assumed the only lookup dictionary is the file list (one file one key), but can be modified to allows for any generalised (IDicionary) pair </returns>
    Property fileList(Optional ByVal filter As String = "") As Object
End Interface
