Imports Xunit
Imports RndFctns.RndFctns

''' <summary>
''' Drives the tray form's Print and Options menu items end to end, with real shortcut files in a
''' temporary queue folder and the documents in a second folder. storeSettings selects the
''' OpenOffice.org plugin with filter *.odt and auto-clearing on, and queueDocuments puts one
''' shortcut per document in the queue. The tests check which documents reach the print program,
''' which shortcuts remain, and when a thumbnail preview appears.
''' </summary>
Public Class QueueAppTests
    ''' <summary>
    ''' The form's default instance is the same object the program uses, so its state is shared
    ''' across the tests.
    ''' </summary>
    Private ReadOnly app As QueueApp = Global.PrintQueueChecker.My.MyProject.Forms.QueueApp
    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own empty queue and docs
    ''' folders.
    ''' </summary>
    Private ReadOnly queue As String = newFolder()
    Private ReadOnly docs As String = newFolder()

    ''' <summary>
    ''' Stores the queue folder and a plugin set up with the print program and filter *.odt
    ''' </summary>
    Private Sub storeSettings(ByVal printProgram As String)
        setKey("folderDir", queue)
        setKey("pluginSelect", "OpenOffice.org")
        setKey("autoDelete", "True")
        setKey("printProgPath", printProgram, "OpenOffice.org")
        setKey("fileFilter", "*.odt", "OpenOffice.org")
    End Sub

    Private Sub queueDocuments(ByVal ParamArray names() As String)
        For Each name As String In names
            ' makeLink writes into the folder stored as folderDir, so storeSettings must run
            ' first.
            makeLink(IO.Path.Combine(docs, name), name & ".lnk")
        Next
    End Sub

    <Fact>
    Public Sub PrintRunsTheProgramOnceWithTheMatchingDocumentsAndClearsTheirShortcuts()
        Dim printed As String = IO.Path.Combine(docs, "printed.txt")
        Dim script As String = IO.Path.Combine(docs, "record.sh")
        'each run adds its arguments and a closing line
        IO.File.WriteAllText(script, "printf '%s\n' ""$@"" --- >> " & printed & vbLf)
        ' Running the script through /bin/sh makes the recorded lines show every argument the
        ' print program received.
        storeSettings("/bin/sh " & script)
        queueDocuments("a.odt", "b.odt", "c.txt")

        app.PrintItem.PerformClick()

        ' The wait of up to 10 seconds covers a print program that finishes after the click
        ' returns.
        Assert.True(waitFor(Function() IO.File.Exists(printed) AndAlso IO.File.ReadAllText(printed).EndsWith("---" & vbLf), 10))
        Dim args() As String = IO.File.ReadAllLines(printed)
        ' Sorting removes any dependence on argument order; a single --- line shows one run, and
        ' c.txt is left out by the *.odt filter.
        Array.Sort(args)
        Assert.Equal(New String() {"---", IO.Path.Combine(docs, "a.odt"), IO.Path.Combine(docs, "b.odt")}, args)
        ' With autoDelete on, only the printed documents' shortcuts are deleted.
        Assert.Equal(New String() {IO.Path.Combine(queue, "c.txt.lnk")}, IO.Directory.GetFiles(queue))
    End Sub

    <Fact>
    Public Sub PrintWithoutAProgramShowsTheMessageAndKeepsTheQueue()
        storeSettings("")
        queueDocuments("a.odt")
        Dim messages As Integer = 0
        ' PerformClick blocks while the message box is open, so this timer, ticking inside the
        ' dialog's message loop, closes it and counts it.
        Dim closer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            messages += 1
                                            f.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub

        app.PrintItem.PerformClick()

        closer.Dispose()
        Assert.Equal(1, messages)
        Assert.Equal(New String() {IO.Path.Combine(queue, "a.odt.lnk")}, IO.Directory.GetFiles(queue))
    End Sub

    ''' <summary>
    ''' A zip document in docs holding a 4x6 picture under entry, stored uncompressed as a
    ''' document may hold it
    ''' </summary>
    Private Sub writeOdf(ByVal name As String, ByVal entry As String)
        Using zip As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(IO.File.Create(IO.Path.Combine(docs, name))), picture As New Drawing.Bitmap(4, 6)
            zip.PutNextEntry(New ICSharpCode.SharpZipLib.Zip.ZipEntry(entry) With {.CompressionMethod = ICSharpCode.SharpZipLib.Zip.CompressionMethod.Stored})
            picture.Save(zip, Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

    Private Function previews() As Form()
        Return Application.OpenForms.OfType(Of OOoPlugin.ThumbnailPreview).ToArray()
    End Function

    <Fact>
    Public Sub ShortcutQueuedAfterTheFolderIsChosenShowsTheThumbnail()
        storeSettings("lpr")
        ' An empty path is no folder, so the form starts without watching until Options sets one.
        setKey("folderDir", "")
        app.Show()
        'Options chooses the queue folder on a first run
        Dim chooser As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler chooser.Tick, Sub()
                                     For Each opts As Options In Application.OpenForms.OfType(Of Options).ToArray()
                                         opts.queueDirPath.Text = queue
                                         opts.Save.PerformClick()
                                     Next
                                 End Sub
        app.OptionsItem.PerformClick()
        chooser.Dispose()

        writeOdf("thumb.odt", "Thumbnails/thumbnail.png")
        queueDocuments("thumb.odt")
        ' The preview appears only after the new shortcut is noticed, so the test pumps messages
        ' for up to 10 seconds.
        Assert.True(waitFor(Function() previews().Length = 1, 10))
        Dim picture As PictureBox = previews()(0).Controls("Image")
        Assert.Equal(New Drawing.Size(4, 6), picture.Image.Size)
        previews()(0).Close()

        'no thumbnail, or no zip at all: nothing to show
        writeOdf("bare.odt", "Pictures/picture.png")
        IO.File.WriteAllText(IO.Path.Combine(docs, "plain.odt"), "not a zip")
        queueDocuments("bare.odt", "plain.odt")
        ' Three seconds with no preview is taken as none; bare.odt holds a picture, but not at the
        ' thumbnail entry.
        Assert.False(waitFor(Function() previews().Length > 0, 3))
    End Sub
End Class
