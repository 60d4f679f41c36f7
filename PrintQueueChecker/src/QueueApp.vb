Imports RndFctns.RndFctns

''' <summary>
''' The main form, which lives in the tray, and the host of the plugins
''' </summary>
Public Class QueueApp
    Implements PluginInterface.IPluginHost

    Private Sub QueueApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        watchQueue()
    End Sub

    Private Sub QueueApp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'only the tray icon is shown
        Hide()
    End Sub

    Private Sub OptionsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsItem.Click
        'Options_FormClosed enables and shows these again
        Enabled = False
        TrayIcon.Visible = False
        Options.ShowDialog()
        watchQueue()
    End Sub

    Private Sub PrintItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintItem.Click
        Dim plugin As PluginInterface.IPlugin = selectedPlugin()
        If plugin Is Nothing Then Return

        'the shortcuts of the documents that printOMatic hands to the print program
        Dim printed() As String = queueLinks(plugin.FileFilter)
        If plugin.printOMatic() AndAlso getKey("autoDelete") = "True" Then
            For Each link As String In printed
                IO.File.Delete(link)
            Next
        End If
    End Sub

    Private Sub ExitItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitItem.Click
        'a tray icon left shown outlives the program on some desktops
        TrayIcon.Visible = False
        Close()
    End Sub

    Private Sub FileSystemWatcher1_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        Dim plugin As PluginInterface.IPlugin = selectedPlugin()
        If plugin IsNot Nothing Then
            plugin.visualise(nameToFile(e.FullPath))
        End If
    End Sub

    ''' <summary>
    ''' Watches the stored queue folder for the shortcuts that match the chosen plugin's filter; no folder, no watching
    ''' </summary>
    Private Sub watchQueue()
        Dim folder As String = getKey("folderDir")
        FileSystemWatcher1.EnableRaisingEvents = False
        If IO.Directory.Exists(folder) Then
            FileSystemWatcher1.Path = folder
            FileSystemWatcher1.Filter = getFileFilter() & ".lnk"
            FileSystemWatcher1.EnableRaisingEvents = True
        End If
    End Sub

    ''' <summary>
    ''' The plugin chosen in Options, found and given its host where need be
    ''' </summary>
    ''' <returns>Nothing where no plugin is chosen or it is not installed</returns>
    Private Function selectedPlugin() As PluginInterface.IPlugin
        'after destroyPlugins, or on the first call
        If Globals.Plugins.AvailablePlugins.Count = 0 Then initilisePlugins()
        Dim p As Types.AvailablePlugin = Globals.Plugins.AvailablePlugins.Find(getKey("pluginSelect"))
        If p Is Nothing Then Return Nothing
        Return p.Instance
    End Function

    ''' <summary>
    ''' The file filter of the plugin chosen in Options, "*" where there is none
    ''' </summary>
    Public Function getFileFilter() As String
        Dim plugin As PluginInterface.IPlugin = selectedPlugin()
        Dim filter As String = Nothing
        If plugin IsNot Nothing Then filter = plugin.FileFilter
        If filter = Nothing Then Return "*"
        Return filter
    End Function

    ''' <summary>
    ''' Finds the plugins in the program's folder, then hands each new one this host and initilises it
    ''' </summary>
    Public Sub initilisePlugins()
        'the program's folder: Application.StartupPath, unless another program (a test host) loaded this one
        Globals.Plugins.findPlugins(AppDomain.CurrentDomain.BaseDirectory)
        For Each p As Types.AvailablePlugin In Globals.Plugins.AvailablePlugins
            If p.Instance.Host Is Nothing Then
                p.Instance.Host = Me
                p.Instance.initilise()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Drops the plugins found, so that the next initilisePlugins makes new ones
    ''' </summary>
    Public Sub destroyPlugins()
        Globals.Plugins.AvailablePlugins.Clear()
    End Sub

    Public Function getPluginKey(ByVal plugin As PluginInterface.IPlugin, ByVal keyname As String) As String Implements PluginInterface.IPluginHost.getPluginKey
        Return getKey(keyname, plugin.Name)
    End Function

    Public Function setPluginKey(ByVal plugin As PluginInterface.IPlugin, ByVal keyname As String, ByVal keyVal As String) As String Implements PluginInterface.IPluginHost.setPluginKey
        setKey(keyname, keyVal, plugin.Name)
        Return keyVal
    End Function

    ''' <summary>
    ''' The documents that the queue's shortcuts matching filter point to
    ''' </summary>
    Public Property fileList(Optional ByVal filter As String = "") As Object Implements PluginInterface.IPluginHost.fileList
        Get
            Return Array.ConvertAll(queueLinks(filter), AddressOf nameToFile)
        End Get
        Set(ByVal value As Object)
            'unused
        End Set
    End Property

    ''' <summary>
    ''' The shortcuts in the queue folder that match filter &amp; ".lnk", all of them where filter is empty or Nothing
    ''' </summary>
    Private Function queueLinks(ByVal filter As String) As String()
        Dim folder As String = getKey("folderDir")
        If Not IO.Directory.Exists(folder) Then Return New String() {}
        If filter = Nothing Then filter = "*"
        Return IO.Directory.GetFiles(folder, filter & ".lnk")
    End Function
End Class
