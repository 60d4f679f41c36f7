Imports Xunit
Imports RndFctns.RndFctns

''' <summary>
''' Drives the Options form through its controls and checks what it writes to the registry and what
''' it shows again on reopening. Both tests write under the current user's Print Queue Checker key.
''' </summary>
Public Class OptionsTests
    Private Function openOptions() As Options
        Dim opts As New Options
        opts.Show()
        Return opts
    End Function

    <Fact>
    Public Sub SavedSettingsAreShownAgainAndCancelKeepsThem()
        ' Passing False keeps the delete quiet when the key is absent, so every run starts as a
        ' first run.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Print Queue Checker", False)
        Dim queue As String = newFolder()
        Dim opts As Options = openOptions()
        'a first run stores Auto-clear as off
        Assert.Equal("False", getKey("autoDelete"))
        ' Only one plugin name is listed, so the selection below has a single choice.
        Assert.Equal(New Object() {"OpenOffice.org"}, opts.pluginList.Items.Cast(Of Object)())
        opts.queueDirPath.Text = queue
        opts.autoDeleteBx.Checked = True
        opts.logonBx.Checked = True
        opts.pluginList.SelectedItem = "OpenOffice.org"
        opts.Save.PerformClick()
        ' Saving with the logon box checked puts the executable's path in the machine-wide Run
        ' entry.
        Assert.Equal(Application.ExecutablePath, getRunKey("Print queue checker"))

        opts = openOptions()
        Assert.Equal(queue, opts.queueDirPath.Text)
        Assert.True(opts.autoDeleteBx.Checked)
        Assert.True(opts.logonBx.Checked)
        Assert.Equal("OpenOffice.org", opts.pluginList.SelectedItem)
        opts.autoDeleteBx.Checked = False
        ' Cancel drops the unchecked box, so the stored value stays True.
        opts.Cancel.PerformClick()
        Assert.Equal("True", getKey("autoDelete"))

        opts = openOptions()
        opts.logonBx.Checked = False
        opts.Save.PerformClick()
        Assert.Null(getRunKey("Print queue checker"))
    End Sub

    <Fact>
    Public Sub PluginPanelAppliesAndClearReloadsTheStoredValues()
        setKey("pluginSelect", "OpenOffice.org")
        setKey("printProgPath", "lpr", "OpenOffice.org")
        setKey("fileFilter", "*.odt", "OpenOffice.org")
        Dim opts As Options = openOptions()
        ' Find with True also searches nested controls, so the fields are found wherever they sit
        ' in Panel1.
        Dim printProg As Control = opts.Panel1.Controls.Find("printProg", True)(0)
        Assert.Equal("lpr", printProg.Text)
        Assert.Equal("*.odt", opts.Panel1.Controls.Find("fileFilterBx", True)(0).Text)

        printProg.Text = "lp -d office"
        CType(opts.Panel1.Controls.Find("Apply", True)(0), Button).PerformClick()
        printProg.Text = "not applied"
        ' Clear replaces the unapplied text with the stored value, which the Apply above has just
        ' written.
        CType(opts.Panel1.Controls.Find("Clear", True)(0), Button).PerformClick()
        Assert.Equal("lp -d office", printProg.Text)
        Assert.Equal("lp -d office", getKey("printProgPath", "OpenOffice.org"))
        opts.Close()
    End Sub
End Class
