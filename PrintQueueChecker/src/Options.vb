' Edits the settings kept through getKey/setKey (watched folder, auto-delete flag, chosen plugin)
' and a logon run-key, while QueueApp's own tray behaviour is suspended. Loading initialises
' plugins, fills the controls from stored values and lists each plugin by name; selecting one
' docks its interface in Panel1. Save writes the values back, updates the watcher filter and
' closes. Any close re-enables QueueApp, shows the tray icon again and destroys the plugins that
' loading initialised.
Imports RndFctns.RndFctns

Public Class Options

    Private Sub Options_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'reinstate the Tray-icon at its previous run-time state
        QueueApp.Enabled = True
        QueueApp.TrayIcon.Visible = True
        QueueApp.destroyPlugins()
    End Sub

    Private Sub Options_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        QueueApp.initilisePlugins()

        queueDirPath.Text = getKey("folderDir", "")

        ' A missing or empty value compares equal to Nothing, so the flag defaults to False and
        ' that default is stored at once.
        If Not getKey("autoDelete", "") = Nothing Then
            'getKey("autoDelete", "") - should return either 'True' or 'False' (string)
            'CTYPE(..SOMETHING.., BOOLEAN) - should act to convert either (string) to either (boolean)
            autoDeleteBx.Checked = CType(getKey("autoDelete", ""), Boolean)
        Else
            setKey("autoDelete", "False", "")
            autoDeleteBx.Checked = False
        End If

        ' A stored run-key means starting at logon is on.
        If Not getRunKey("Print queue checker") = Nothing Then
            logonBx.Checked = True
            'ensure the run-key points to the binary of THIS application instance
            If Not getRunKey("Print queue checker") = Application.ExecutablePath Then
                setRunKey("Print queue checker", Application.ExecutablePath)
            End If
        End If

        For Each p As Types.AvailablePlugin In Globals.Plugins.AvailablePlugins
            pluginList.Items.Add(p.Instance.Name)
        Next

        Dim lastSetPlugin As String = getKey("pluginSelect", "")

        If Not lastSetPlugin = Nothing Then

            ' FindStringExact gives -1 for a saved name that is no longer listed, and the list is
            ' then left with no selection.
            If pluginList.FindStringExact(lastSetPlugin) >= 0 Then

                ' Setting the index raises SelectedIndexChanged, so the saved plugin's interface
                ' is shown as the form opens.
                pluginList.SelectedIndex = pluginList.FindStringExact(lastSetPlugin)

            End If

        End If
    End Sub

    Private Sub queueDirBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles queueDirBrowse.Click
        FolderBrowser.SelectedPath = queueDirPath.Text

        If FolderBrowser.ShowDialog Then
            queueDirPath.Text = FolderBrowser.SelectedPath
        End If

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        'save values to subkeys
        setKey("folderDir", queueDirPath.Text, "")

        setKey("autoDelete", CStr(autoDeleteBx.Checked), "")

        If logonBx.Checked Then
            setRunKey("Print queue checker", Application.ExecutablePath)
        ElseIf Not logonBx.Checked And Not getRunKey("Print queue checker") = Nothing Then
            delRunKey("Print queue checker")
        End If

        ' With nothing selected, the previously stored plugin name is kept.
        If pluginList.SelectedItem IsNot Nothing Then
            setKey("pluginSelect", pluginList.SelectedItem.ToString(), "")
        End If

        'Technically breaks any modular implementation, yet still
        'this is necessary (as it stands) to set filter (also = Nothing check in getfilerFilter facilitates this "patch")
        QueueApp.FileSystemWatcher1.Filter = QueueApp.getFileFilter() & ".lnk"
        Me.Close()
    End Sub

    Private Sub pluginList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pluginList.SelectedIndexChanged
        ' Clearing first keeps a single plugin interface in the panel.
        Panel1.Controls.Clear()

        Globals.Plugins.findPlugins(Application.StartupPath)

        ' Find matches by name or path and returns the last match, or Nothing if none.
        Dim p As Types.AvailablePlugin = Globals.Plugins.AvailablePlugins.Find(pluginList.SelectedItem.ToString())

        p.Instance.MainInterface.Dock = DockStyle.Fill

        Panel1.Controls.Add(p.Instance.MainInterface)
    End Sub

End Class
