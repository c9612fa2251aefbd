''' <summary>
''' Tests Form1's Create button from start to finish. Each test opens the window on a new save
''' folder, fills the fields, and drops .cod files through Harness. It then clicks Create while
''' Answer records and dismisses each dialog, and reads the written files back. Jad, Alx and Bat
''' hold the expected contents with lines joined by "|", the same shape Lines returns, so each whole
''' file is checked in one assertion. Filled is shared so other test classes start from the same
''' filled window.
''' </summary>
Public Class CreateTests

    ''' <summary>
    ''' The size entries are the byte counts that Filled passes to Cod, 3 and 5, and the URL numbers
    ''' follow the order of the drop.
    ''' </summary>
    Private Const Jad As String = "MIDlet-Name: My App|MIDlet-Version: 1.0.2|MIDlet-Vendor: Vendor Co|MIDlet-Description: Demo|" &
        "RIM-COD-URL-1: app.cod|RIM-COD-URL-2: app-1.cod|RIM-COD-Size-1: 3|RIM-COD-Size-2: 5|"
    ''' <summary>
    ''' Leading tabs are part of each expected line because Lines keeps whitespace, and the
    ''' directory element appears because the alx test ticks JavaBox.
    ''' </summary>
    Private Const Alx As String = "<loader version=""1.0"">|" & vbTab & "<application id=""My App"">|" &
        vbTab & vbTab & "<name>My App</name>|" & vbTab & vbTab & "<description>Demo</description>|" &
        vbTab & vbTab & "<version>1.0.2</version>|" & vbTab & vbTab & "<vendor>Vendor Co</vendor>|" &
        vbTab & vbTab & "<fileset Java=""1.0"">|" & vbTab & vbTab & vbTab & "<directory>Java</directory>|" &
        vbTab & vbTab & vbTab & "<files>|" & vbTab & vbTab & vbTab & vbTab & "app.cod|" & vbTab & vbTab & vbTab & vbTab & "app-1.cod|" &
        vbTab & vbTab & vbTab & "</files>|" & vbTab & vbTab & "</fileset>|" & vbTab & "</application>|</loader>|"
    ''' <summary>
    ''' One load line per dropped file, in the order they were dropped.
    ''' </summary>
    Private Const Bat As String = "javaloader.exe -usb load app.cod|javaloader.exe -usb load app-1.cod|"

    ''' <summary>Opens the window with every field filled and two .cod files dropped.</summary>
    Friend Shared Function Filled(ByRef folder As String, ByVal type As String) As CreateAJAD.Form1
        ' Open assigns folder through ByRef, so after Filled returns, the caller's variable names
        ' the new save folder.
        Dim f = Open(folder)
        f.AppText.Text = "My App"
        f.Description.Text = "Demo"
        f.VersionText.Text = "1.0.2"
        f.VendorText.Text = "Vendor Co"
        ' FileText, not AppText, gives the output names, so the files written are myapp.jad,
        ' myapp.alx and myapp.bat.
        f.FileText.Text = "myapp"
        f.FileType.SelectedItem = type
        ' Cod writes the files to disk before the drop, so the form can read their real sizes.
        Drop(f, Cod(folder, "app.cod", 3), Cod(folder, "app-1.cod", 5))
        Return f
    End Function

    ''' <summary>
    ''' Writes a file of exactly size zero bytes, because VB array bounds are upper indexes. For
    ''' example, size 3 gives New Byte(2), which has three elements.
    ''' </summary>
    Private Shared Function Cod(ByVal folder As String, ByVal name As String, ByVal size As Integer) As String
        Dim file As String = Path.Combine(folder, name)
        IO.File.WriteAllBytes(file, New Byte(size - 1) {})
        Return file
    End Function

    Friend Shared Function Lines(ByVal folder As String, ByVal name As String) As String
        ' Every line, including the last, ends with "|". A one-line file "older" reads "older|".
        Return String.Join("|", IO.File.ReadAllLines(Path.Combine(folder, name))) & "|"
    End Function

    <Fact>
    Public Sub DropFillsTheThreeListsAndRefusesAFirstFileThatIsNotCod()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        Dim text = Path.Combine(folder, "readme.txt")
        IO.File.WriteAllText(text, "x")
        ' A text file dropped first makes the form refuse the whole drop, even though the second
        ' file is .cod, so FileBox stays empty.
        Assert.Equal({"Files must be .cod to create an .alx or .jad!"}, Answer(Sub() Drop(f, text, Cod(folder, "app.cod", 3))))
        Assert.Empty(f.FileBox.Items)

        ' A 20480-byte file shows that larger sizes are listed as plain byte counts.
        Drop(f, Cod(folder, "app.cod", 3), Cod(folder, "app-1.cod", 20480))
        Assert.Equal({"RIM-COD-URL-1: app.cod", "RIM-COD-URL-2: app-1.cod"}, f.FileBox.Items.Cast(Of String)())
        Assert.Equal({"RIM-COD-Size-1: 3", "RIM-COD-Size-2: 20480"}, f.SizeBox.Items.Cast(Of String)())
        Assert.Equal({"app.cod", "app-1.cod"}, f.ALXBox.Items.Cast(Of String)())
        Assert.Equal("Total Files: 2", f.FileCount.Text)
        Assert.False(f.Info.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub JadIsWrittenWithItsHtaccessAndAnExistingOneIsRefused()
        Dim folder As String = Nothing
        Dim f = Filled(folder, "OTA (.jad)")
        ' A single message in the result means exactly one dialog opened.
        Assert.Equal({"Your myapp.jad is ready to go!"}, Answer(Sub() f.Create.PerformClick()))
        Assert.Equal(Jad, Lines(folder, "myapp.jad"))
        ' Writing a .jad also writes .htaccess with the MIME types for .jad and .cod.
        Assert.Equal("AddType text/vnd.sun.j2me.app-descriptor .jad|AddType application/vnd.rim.cod .cod|", Lines(folder, ".htaccess"))

        f.AppText.Text = "Other"
        ' Only AppText changed, so the file name is still myapp. The click is refused, and the
        ' unchanged file confirms that nothing was overwritten.
        Assert.Equal({"Your myapp already exists. Please delete it or choose another file name."}, Answer(Sub() f.Create.PerformClick()))
        Assert.Equal(Jad, Lines(folder, "myapp.jad"))
        f.Close()
    End Sub

    <Fact>
    Public Sub AlxListsTheFilesInTheJavaDirectoryBesideAnExistingJad()
        Dim folder As String = Nothing
        Dim f = Filled(folder, "Desktop (.alx)")
        f.JavaBox.Checked = True
        ' A .jad already in the folder must not stop the .alx from being written.
        IO.File.WriteAllText(Path.Combine(folder, "myapp.jad"), "older")
        Assert.Equal({"Your myapp.alx is ready to go!"}, Answer(Sub() f.Create.PerformClick()))
        Assert.Equal(Alx, Lines(folder, "myapp.alx"))
        f.Close()
    End Sub

    <Fact>
    Public Sub BatLoadsEachFileWithJavaLoader()
        Dim folder As String = Nothing
        Dim f = Filled(folder, "JavaLoader (.bat)")
        ' The loader is placed in the folder beforehand so this test needs no download.
        IO.File.WriteAllText(Path.Combine(folder, "JavaLoader.exe"), "already here")
        Assert.Equal({".bat written, place in JavaLoader.exe folder with .cods and launch..."}, Answer(Sub() f.Create.PerformClick()))
        Assert.Equal(Bat, Lines(folder, "myapp.bat"))
        f.Close()
    End Sub

    <Fact>
    Public Sub AllWritesEachFileAndSkipsOnlyOneThatExists()
        Dim folder As String = Nothing
        Dim f = Filled(folder, "All")
        f.JavaBox.Checked = True
        IO.File.WriteAllText(Path.Combine(folder, "JavaLoader.exe"), "already here")
        IO.File.WriteAllText(Path.Combine(folder, "myapp.alx"), "older")
        ' Only the existing .alx is skipped. The other two are written, and the success message
        ' still follows.
        Assert.Equal({"myapp.alx already exists, delete or rename it!", "Your myapp's .alx, .bat, and .jad are ready to go!"}, Answer(Sub() f.Create.PerformClick()))
        Assert.Equal(Jad, Lines(folder, "myapp.jad"))
        Assert.Equal("older|", Lines(folder, "myapp.alx"))
        Assert.Equal(Bat, Lines(folder, "myapp.bat"))
        ' On a second click all three files exist, so there are three skip messages, yet the same
        ' success message still appears.
        Assert.Equal({"myapp.jad already exists, delete or rename it!", "myapp.alx already exists, delete or rename it!", ".bat already exists, delete or rename it!", "Your myapp's .alx, .bat, and .jad are ready to go!"}, Answer(Sub() f.Create.PerformClick()))
        f.Close()
    End Sub

    <Fact>
    Public Sub FieldChecksPaintTheEmptyFieldsAndWriteNothing()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        f.FileType.SelectedItem = "All"
        ' On an empty form all five labels turn red, and the message asks for files because none
        ' were dropped.
        Assert.Equal({"Please fix all labels in red and add some files!"}, Answer(Sub() f.Create.PerformClick()))
        Assert.Equal({Color.Red, Color.Red, Color.Red, Color.Red, Color.Red}, {f.FileTitle.ForeColor, f.AppName.ForeColor, f.Version.ForeColor, f.Vendor.ForeColor, f.FileName.ForeColor})
        f.Close()

        ' Filled calls Open again, which puts a new folder in folder, so the checks below look
        ' only at the new one.
        f = Filled(folder, "All")
        f.VersionText.Text = ""
        f.FileText.Text = ""
        ' Files are present this time, so the message no longer asks for them.
        Assert.Equal({"Please fix all labels in red."}, Answer(Sub() f.Create.PerformClick()))
        Assert.Equal({Color.Red, Color.Red}, {f.Version.ForeColor, f.FileName.ForeColor})
        Assert.NotEqual(Color.Red, f.AppName.ForeColor)
        Assert.NotEqual(Color.Red, f.Vendor.ForeColor)
        ' A failed field check writes nothing.
        Assert.Empty(Directory.GetFiles(folder, "myapp.*"))
        f.Close()
    End Sub

End Class
