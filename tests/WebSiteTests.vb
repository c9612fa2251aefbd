''' <summary>
''' Jobs that fetch from the program's web site; they need its stand-in, stubs/app-site/start,
''' serving its own folder.
''' </summary>
Public Class WebSiteTests

    ''' <summary>
    ''' Four folders up from the test assembly to the folder the site serves. The tests edit and
    ''' restore files there.
    ''' </summary>
    Private Shared ReadOnly Site As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(WebSiteTests).Assembly.Location), "..", "..", "..", "..", "stubs", "app-site"))

    <Fact>
    Public Sub CheckForUpdatesSaysLatestForTheSameVersionAsksOtherwiseAndReportsAFailedDownload()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        ' With the served version unchanged, the check reports latest, and no caj.txt is left in
        ' the save folder.
        Assert.Equal({"You have the latest version of Create-A-JAD"}, Answer(Sub() f.UpdateBox.PerformClick()))
        Assert.False(IO.File.Exists(Path.Combine(folder, "caj.txt")))

        Dim offered As String = IO.File.ReadAllText(Path.Combine(Site, "caj.txt"))
        Try
            ' Serving 1.4 makes the versions differ, and answering No declines the download.
            IO.File.WriteAllText(Path.Combine(Site, "caj.txt"), "1.4" & vbLf)
            Assert.Equal({"You do not have the latest version of Create-A-JAD. Would you like to download it?"}, Answer(Sub() f.UpdateBox.PerformClick(), "No"))
            IO.File.Delete(Path.Combine(Site, "caj.txt"))
            ' With the file gone, the check reports that the version could not be read.
            Assert.Equal({"The version could not be read"}, Answer(Sub() f.UpdateBox.PerformClick()))
        Finally
            ' Restores the served file even if an assertion fails, so other tests see the
            ' original.
            IO.File.WriteAllText(Path.Combine(Site, "caj.txt"), offered)
        End Try
        Assert.False(IO.File.Exists(Path.Combine(folder, "caj.txt")))
        f.Close()
    End Sub

    <Fact>
    Public Sub BatFetchesAMissingJavaLoader()
        Dim folder As String = Nothing
        Dim f = CreateTests.Filled(folder, "JavaLoader (.bat)")
        Answer(Sub() f.Create.PerformClick())
        ' The missing loader is fetched from the site and saved with the same content.
        Assert.Equal(IO.File.ReadAllText(Path.Combine(Site, "JavaLoader.exe")), IO.File.ReadAllText(Path.Combine(folder, "JavaLoader.exe")))
        Assert.Equal("javaloader.exe -usb load app.cod|javaloader.exe -usb load app-1.cod|", CreateTests.Lines(folder, "myapp.bat"))
        f.Close()
    End Sub

End Class
