' Edits the plugin's print program path and file filter, loading them from and saving them to the
' host's per-plugin key store. Plugin must be set before the control loads, since loading reads
' through it.
Imports System.ComponentModel
Public Class Configure
    Private myPlugin As PluginInterface.IPlugin = Nothing

    Public Property Plugin() As PluginInterface.IPlugin
        Get
            Return myPlugin
        End Get
        Set(ByVal value As PluginInterface.IPlugin)
            myPlugin = value
        End Set
    End Property


    ''' <summary>
    ''' Also bound to Clear, so clicking it reloads the stored values and discards edits not yet
    ''' applied.
    ''' </summary>
    Private Sub Configure_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load, Clear.Click
        printProg.Text = myPlugin.Host.getPluginKey(myPlugin, "printProgPath")
        fileFilterBx.Text = myPlugin.Host.getPluginKey(myPlugin, "fileFilter")
    End Sub

    Private Sub printProgBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles printProgBrowse.Click
        progBrowser.FileName = printProg.Text
        progBrowser.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs only when the user confirms a file; cancelling the dialog leaves the path unchanged.
    ''' </summary>
    Private Sub progBrowser_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles progBrowser.FileOk
        printProg.Text = progBrowser.FileName
    End Sub

    Private Sub Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply.Click
        myPlugin.Host.setPluginKey(myPlugin, "printProgPath", printProg.Text)
        myPlugin.Host.setPluginKey(myPlugin, "fileFilter", fileFilterBx.Text)
    End Sub
End Class
