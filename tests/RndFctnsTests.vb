Imports Xunit
Imports RndFctns.RndFctns

''' <summary>
''' Round-trips a shortcut and the Run entry through the RndFctns registry and file helpers.
''' </summary>
Public Class RndFctnsTests
    <Fact>
    Public Sub LinkInTheQueueIsReadBack()
        Dim queue As String = newFolder()
        setKey("folderDir", queue)
        Assert.True(makeLink("/docs/report.odt", "report.odt.lnk"))
        ' The link lands in the stored queue folder, so it is read back from there.
        Assert.Equal("/docs/report.odt", nameToFile(queue & "\report.odt.lnk"))
        Assert.Equal("b.odt", GetFileName("C:\a\b.odt"))
    End Sub

    <Fact>
    Public Sub DeletedRunKeyIsGone()
        setRunKey("Print queue checker", "/opt/pqc/PrintQueueChecker.exe")
        Assert.Equal("/opt/pqc/PrintQueueChecker.exe", getRunKey("Print queue checker"))
        Assert.True(delRunKey("Print queue checker"))
        ' Delete returning True and a later read of Nothing together show the entry is gone.
        Assert.Null(getRunKey("Print queue checker"))
    End Sub
End Class
