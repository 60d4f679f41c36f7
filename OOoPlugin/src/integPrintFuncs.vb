' Implements the host's plugin contract for zip-based documents: visualise shows an embedded
' thumbnail in a fading preview form, and printOMatic builds a command line from the configured
' print program and launches it. Settings live in the host's key store under printProgPath and
' fileFilter, edited through the Configure control exposed as MainInterface. Host must be assigned
' before printing or reading FileFilter.
Imports ICSharpCode.SharpZipLib.Zip

Public Class IntegPrintFuncs
    Implements PluginInterface.IPlugin
    Private myHost As PluginInterface.IPluginHost = Nothing
    Private myMainInterface As System.Windows.Forms.UserControl = New OOoPlugin.Configure

    Public Sub initilise() Implements PluginInterface.IPlugin.initilise
    End Sub

    Public Sub visualise(ByVal filename As String) Implements PluginInterface.IPlugin.visualise

        ' Any error opening or reading the archive is caught here and not rethrown.
        Try
            Dim idx As Integer
            Using archive As ZipFile = New ZipFile(filename)
                Dim infile As IO.Stream

                ' FindEntry ignores case here and returns -1 when the entry is absent, so a file
                ' without a thumbnail shows nothing.
                idx = archive.FindEntry("thumbnails/thumbnail.png", True)
                If idx >= 0 Then
                    infile = archive.GetInputStream(archive.EntryByIndex(idx))

                    Dim myImageForm As New ThumbnailPreview
                    myImageForm.Show()
                    myImageForm.Image.Image = New Bitmap(Image.FromStream(infile))
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public Function printOMatic(Optional ByVal filename As String = Nothing) As Boolean Implements PluginInterface.IPlugin.printOMatic
        Dim command As String = myHost.getPluginKey(Me, "printProgPath")
        ' An empty path also equals Nothing in this comparison; the function then falls through
        ' and returns False.
        If command = Nothing Then
            MsgBox("Error- no printer program has been defined. Please correct this in the options window")
        Else


            If filename = Nothing Then
                Dim filelist As Object = myHost.fileList(myHost.getPluginKey(Me, "fileFilter"))
                Dim loop1 As Integer = 0

                ' Each file is appended quoted, e.g. program p.exe with files a.odt and b.odt
                ' gives p.exe "a.odt" "b.odt".
                While loop1 < filelist.length
                    command = command & " " & ControlChars.Quote & filelist(loop1) & ControlChars.Quote
                    loop1 = loop1 + 1
                End While

                ' With no matching files the program is not started.
                If loop1 = 0 Then
                    Return False
                End If

            Else
                'Open the document with the file name.
                command = command & " " & ControlChars.Quote & filename & ControlChars.Quote
            End If

            ' Shell starts the process without waiting, so True means launched, not printed.
            Shell(command)
            Return True
        End If
    End Function


    Public Property MainInterface() As System.Windows.Forms.UserControl Implements PluginInterface.IPlugin.MainInterface
        Get
            Return myMainInterface
        End Get
        Set(ByVal value As System.Windows.Forms.UserControl)
            'unused
        End Set
    End Property

    Public Property Name() As String Implements PluginInterface.IPlugin.Name
        Get
            Return "OpenOffice.org"
        End Get
        Set(ByVal value As String)
            'unused
        End Set
    End Property

    Public Property Host() As PluginInterface.IPluginHost Implements PluginInterface.IPlugin.Host
        Get
            Return myHost
        End Get
        Set(ByVal value As PluginInterface.IPluginHost)
            myHost = value

            ' Links the settings control back to this plugin so its load and apply handlers can
            ' reach the host.
            CType(myMainInterface, Configure).Plugin = Me

        End Set
    End Property

    Public Property FileFilter() As String Implements PluginInterface.IPlugin.FileFilter
        Get
            Return myHost.getPluginKey(Me, "fileFilter")
        End Get
        Set(ByVal value As String)
            'not used
        End Set
    End Property
End Class
