Imports System.Collections.Generic

''' <summary>
''' A generic interface to allow plugin based devellopment. Each plugin must inherit from this class in order to be used by the forms application  framework.
''' </summary>
Public Interface IPlugin
    ''' <summary>
    ''' Gets or sets the (pointer to the) application framework
    ''' </summary>
    Property Host() As IPluginHost
    ''' <summary>
    ''' Gets or sets the name of the plugin
    ''' </summary>
    Property Name() As String
    ''' <summary>
    ''' Gets or sets the filter used in the file open common dialog
    ''' </summary>
    Property FileFilter() As String
    ''' <summary>
    ''' Gets or sets a link to the main (control) interface of the plugin
    ''' </summary>
    ''' <remarks>If Nothing then there is no default interface for the plugin</remarks>
    Property MainInterface() As System.Windows.Forms.UserControl
    ''' <summary>
    ''' Used as a click handler in a menu or toolbar to call the default printout for the plugin
    ''' </summary>
    ''' <param name="filename">Optional parameter which adds a path (an entire txt file) to the plugin data list.
    ''' This cannot be done if the file is already in the data list and will throw a duplicate key exception.
    ''' Should not conflict with the data list returned by the plugin.
    ''' If the filename is Nothing then the last file loaded by the user in the forms application is used as default</param>
    ''' <returns>Boolean, True if the user has not aborted the process</returns>
    Function printOMatic(Optional ByVal filename As String = Nothing) As Boolean
    ''' <summary>
    ''' Method will launch a single visualisation form to display single line of printout
    ''' </summary>
    ''' <param name="filename">
    ''' Name of file to be used as this is the key to the plugin data list. 
    ''' If necessary the path can be added using the "printomatic(path)" method.
    ''' Should not conflict with the data list returned by the plugin.
    '''</param>
    Sub visualise(ByVal filename As String)
    ''' <summary>
    ''' Runs after all the plugins have been loaded and shows the main interface of the plugin on the main form
    ''' </summary>
    Sub initilise()
End Interface
