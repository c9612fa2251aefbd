''' <summary>
''' Checks that VersionText refuses letters but keeps points, and that once a key is typed, Enter
''' clicks Create.
''' </summary>
Public Class VersionFieldTests

    <Fact>
    Public Sub KeepsDigitsAndPointsAndDropsLetters()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        TypeInto(f.VersionText, "1.0a.2b")
        Assert.Equal("1.0.2", f.VersionText.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AKeyInTheFieldMakesEnterPressCreate()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        Dim enter = Message.Create(f.VersionText.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
        ' Raw key-down for Enter. With nothing typed yet, Enter opens no dialog.
        Assert.Empty(Answer(Sub() f.VersionText.PreProcessMessage(enter)))

        TypeInto(f.VersionText, "1")
        Assert.Equal({"Please fix all labels in red and add some files!"}, Answer(Sub() f.VersionText.PreProcessMessage(enter)))
        f.Close()
    End Sub

End Class
