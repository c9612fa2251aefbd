''' <summary>
''' Drives Form1 as a user would: it opens the main window on a save folder of its own, types
''' into a field, drops files on the list and answers the modal dialogs that a click opens.
''' </summary>
Friend Module Harness

    ''' <summary>Opens Form1 with a new empty save folder (also the current directory).</summary>
    Function Open(ByRef folder As String) As CreateAJAD.Form1
        folder = NewFolder()
        Environment.CurrentDirectory = folder
        Global.CreateAJAD.My.MySettings.Default.InstallDir = folder
        Dim f As New CreateAJAD.Form1()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "caj-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Types text into a box: a key down and a character for each key.</summary>
    Sub TypeInto(ByVal box As TextBox, ByVal text As String)
        Dim wndProc As MethodInfo = GetType(TextBox).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In text
            wndProc.Invoke(box, {Message.Create(box.Handle, &H100, New IntPtr(If(c = "."c, Keys.OemPeriod, AscW(Char.ToUpper(c)))), IntPtr.Zero)})
            wndProc.Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>Drops the given files on the list, as a file manager hands them over.</summary>
    Sub Drop(ByVal f As CreateAJAD.Form1, ByVal ParamArray files() As String)
        Dim data As New DataObject(DataFormats.FileDrop, files)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.FileBox, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)})
    End Sub

    ''' <summary>
    ''' Runs a click; each dialog it opens is answered with the button of that text (after
    ''' whileOpen runs), and its message (or title) is returned in order.
    ''' </summary>
    Function Answer(ByVal click As Action, Optional ByVal button As String = "OK", Optional ByVal whileOpen As Action = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim done As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If dialog.Modal AndAlso done.Add(dialog) Then
                        Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        seen.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
                        If whileOpen IsNot Nothing Then whileOpen()
                        For Each b As Button In dialog.Controls.OfType(Of Button)()
                            If b.Text = button OrElse dialog.Controls.OfType(Of Button)().Count() = 1 Then b.PerformClick() : Exit For
                        Next
                    End If
                Next
            End Sub
        timer.Start()
        Try
            click()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

End Module
