''' <summary>
''' Checks the form's buttons and option boxes apart from Create. Clear empties only what its ticked
''' boxes select, while ClearAll empties every field and list. JavaBox shows only for file types
''' that include .alx, and OnTop sets TopMost.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub ClearEmptiesTheTickedFieldsAndClearAllEmptiesEverything()
        Dim folder As String = Nothing
        Dim f = CreateTests.Filled(folder, "All")
        ' NameBox makes Clear empty AppText, and FilesBox makes it empty all three lists. The
        ' other fields keep their text.
        f.NameBox.Checked = True
        f.FilesBox.Checked = True
        f.Clear.PerformClick()
        Assert.Equal({"", "1.0.2", "Vendor Co", "myapp", "Demo"}, {f.AppText.Text, f.VersionText.Text, f.VendorText.Text, f.FileText.Text, f.Description.Text})
        Assert.Equal({0, 0, 0}, {f.FileBox.Items.Count, f.SizeBox.Items.Count, f.ALXBox.Items.Count})

        f.NameBox.Checked = False
        f.FilesBox.Checked = False
        ' Drops the app.cod that Filled wrote. With both boxes unticked, Clear keeps the list.
        Drop(f, Path.Combine(folder, "app.cod"))
        f.Clear.PerformClick()
        Assert.Equal(1, f.FileBox.Items.Count)

        f.ClearAll.PerformClick()
        Assert.Equal({"", "", "", "", ""}, {f.AppText.Text, f.VersionText.Text, f.VendorText.Text, f.FileText.Text, f.Description.Text})
        Assert.Equal({0, 0, 0}, {f.FileBox.Items.Count, f.SizeBox.Items.Count, f.ALXBox.Items.Count})
        f.Close()
    End Sub

    <Fact>
    Public Sub JavaBoxFollowsTheTypeAndTopMostFollowsItsBox()
        Dim folder As String = Nothing
        Dim f = Open(folder)
        f.FileType.SelectedItem = "Desktop (.alx)"
        Assert.True(f.JavaBox.Visible)
        f.FileType.SelectedItem = "OTA (.jad)"
        Assert.False(f.JavaBox.Visible)
        f.FileType.SelectedItem = "All"
        Assert.True(f.JavaBox.Visible)

        f.OnTop.Checked = True
        Assert.True(f.TopMost)
        f.OnTop.Checked = False
        Assert.False(f.TopMost)
        f.Close()
    End Sub

End Class
