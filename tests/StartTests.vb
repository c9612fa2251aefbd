''' <summary>
''' Checks the main window title and the save folder it shows. Browse writes the chosen folder to
''' the settings and TextBox1, and Cancel leaves both as they were.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowShowsTheSavedFolder()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        Assert.Equal("Create-A-JAD", f.Text)
        Assert.Equal(folder, f.TextBox1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BrowseSavesTheChosenFolderAndCancelKeepsIt()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        Dim chosen = NewFolder(), other = NewFolder()
        Dim settings = Global.CreateAJAD.My.MySettings.Default

        ' The dialog opens on the current directory; OK keeps that choice.
        Environment.CurrentDirectory = chosen
        ' whileOpen changes the current directory while the dialog is open. Getting chosen back
        ' shows the dialog took its folder when it opened. Reload rereads the stored settings.
        Answer(Sub() f.Browse.PerformClick(), "OK", Sub() Environment.CurrentDirectory = other)
        settings.Reload()
        Assert.Equal(chosen, settings.InstallDir)
        Assert.Equal(chosen, f.TextBox1.Text)

        Environment.CurrentDirectory = chosen
        Answer(Sub() f.Browse.PerformClick(), "Cancel", Sub() Environment.CurrentDirectory = other)
        settings.Reload()
        Assert.Equal(chosen, settings.InstallDir)
        Assert.Equal(chosen, f.TextBox1.Text)
        f.Close()
    End Sub

End Class
