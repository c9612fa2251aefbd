' A Windows Forms tool that turns dropped .cod files into install files in a chosen folder: a Java
' ME style .jad descriptor with a web server .htaccess, an XML .alx loader file, a .bat script, or
' all three. A drop fills three parallel list boxes: FileBox holds the .jad URL lines, SizeBox the
' .jad size lines, and ALXBox the bare file names for the .alx and .bat. Create_Click checks the
' text fields, then writes the files into My.Settings.InstallDir, the folder that Browse_Click
' picks and saves and Form1_Load restores. The clear buttons empty the three lists together so
' they stay in step.
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Sleep blocks the calling thread for the given number of milliseconds through the
    ''' framework's Thread.Sleep. Every call here runs on the UI thread, so the window freezes for
    ''' that time.
    ''' </summary>
    Private Sub Sleep(ByVal dwMilliseconds As Integer)
        System.Threading.Thread.Sleep(dwMilliseconds)
    End Sub
    ''' <summary>
    ''' Wraps VersionText in a NumberOnlyTextbox. It is built in Form1_Load and kept in a field so
    ''' it lives as long as the form.
    ''' </summary>
    Dim VersionFilter As NumberOnlyTextbox
    ''' <summary>
    ''' Shows the folder saved by Browse_Click from an earlier run, then attaches the filter to the
    ''' version box and passes VersionText_KeyDown as its callback.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = My.Settings.InstallDir
        VersionFilter = New NumberOnlyTextbox(VersionText, True, True, AddressOf VersionText_KeyDown)
    End Sub
    ''' <summary>
    ''' Reached through the NumberOnlyTextbox callback. It logs the key code and makes Create the
    ''' form's AcceptButton, so from then on Enter in the form clicks Create.
    ''' </summary>
    Private Sub VersionText_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Console.WriteLine(CInt(e.KeyCode))
        Me.AcceptButton = Me.Create
    End Sub

    ''' <summary>
    ''' Setting an effect is what lets the drop happen. Without it FileBox_DragDrop never fires for
    ''' a file drag.
    ''' </summary>
    Private Sub FileBox_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    ''' <summary>
    ''' Adds each dropped file to the three parallel lists. Each list gets one entry per file, and
    ''' the entries share one index, so the .jad's URL and size lines line up and ALXBox feeds the
    ''' .alx and .bat.
    ''' </summary>
    Private Sub FileBox_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileBox.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' A FileDrop payload is an array of full paths. Only their extensions are tested
            ' before anything is added.
            Dim extensioncheck() As String = e.Data.GetData(DataFormats.FileDrop)
            ' The whole drop is taken only when every dropped path ends in .cod, in any case.
            If Array.TrueForAll(extensioncheck, Function(p) LCase(IO.Path.GetExtension(p)) = ".cod") Then

                e.Effect = DragDropEffects.All

                Dim s() As String = e.Data.GetData(DataFormats.FileDrop)


                Dim codInfo As FileInfo
                Dim i As Integer

                ' Hides the Info control as soon as a valid drop arrives.
                Info.Hide()

                ' The suffix is i + 1, so a drop of app.cod (2048 bytes) then lib.cod gives
                ' "RIM-COD-URL-1: app.cod", "RIM-COD-URL-2: lib.cod" in FileBox and
                ' "RIM-COD-Size-1: 2048" and so on in SizeBox.
                For i = 0 To s.Length - 1
                    Dim FileName As String = System.IO.Path.GetFileName(s(i))

                    codInfo = My.Computer.FileSystem.GetFileInfo(s(i))

                    ALXBox.Items.Add(FileName)
                    ToolStripStatusLabel1.Text = FileName & " is being added to the file list..."
                    FileBox.Items.Add("RIM-COD-URL-" & (i + 1) & ": " & FileName)


                    ToolStripStatusLabel1.Text = "Detecting size of " & FileName & "..."
                    ' FileInfo.Length is the file size in bytes. This line is later written
                    ' unchanged into the .jad.
                    SizeBox.Items.Add("RIM-COD-Size-" & (i + 1) & ": " & codInfo.Length)
                    ' Shows i + 1 after each pass, so once the loop ends it holds the number of
                    ' files in this drop.
                    FileCount.Text = "Total Files: " & (i + 1)
                    ToolStripStatusLabel1.Text = "Welcome to Create-A-JAD by teltetro"
                Next
            Else
                MsgBox("Files must be .cod to create an .alx or .jad!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the output folder and saves it in My.Settings.InstallDir. Every path in
    ''' Create_Click and UpdateBox_Click is built from that value.
    ''' </summary>
    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse.Click

        ToolStripStatusLabel1.Text = "Browsing... (Select where to save your files)"

        ' The dialog opens at the process's current directory, and the new-folder button is off,
        ' so only an existing folder can be chosen.
        With Me.FolderBrowserDialog1
            .SelectedPath = My.Computer.FileSystem.CurrentDirectory
            .ShowNewFolderButton = False
            .Description = "Select where to save your files:"
        End With
        ' Cancelling keeps the old folder. Only when none is saved yet does the process's current
        ' directory take its place.
        Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog

        If (result = DialogResult.OK) Then
            TextBox1.Text = Me.FolderBrowserDialog1.SelectedPath
            My.Settings.InstallDir = Me.FolderBrowserDialog1.SelectedPath
        ElseIf My.Settings.InstallDir = "" Then
            TextBox1.Text = My.Computer.FileSystem.CurrentDirectory
            My.Settings.InstallDir = My.Computer.FileSystem.CurrentDirectory
        End If
        ' Shows the saved value whatever the dialog returned, so the box always matches the
        ' setting.
        TextBox1.Text = My.Settings.InstallDir
        ' Saving makes the choice outlast the run, so Form1_Load shows it at the next start.
        My.Settings.Save()
        ToolStripStatusLabel1.Text = "Save Folder selected. Create your install!"
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: files, name, version, vendor, file name, then an existing OTA
    ''' .jad. The first failing check picks the branch, turns its label red, and also marks any
    ''' later empty field. Only when every check passes is one of four writers chosen by the
    ''' FileType text. A type that matches none of the four writes nothing.
    ''' </summary>
    Private Sub Create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create.Click
        ' ----------------------------------------- '
        ' CHECKS										'
        ' ----------------------------------------- '

        If FileBox.Items.Count = 0 Then

            ' With no files, every empty field is marked. Labels stay red until a writer below
            ' sets them back to black.
            FileTitle.ForeColor = Color.Red

            If String.IsNullOrEmpty(AppText.Text) Then
                AppName.ForeColor = Color.Red
            End If

            If String.IsNullOrEmpty(VersionText.Text) Then
                Version.ForeColor = Color.Red
            End If

            If String.IsNullOrEmpty(VendorText.Text) Then
                Vendor.ForeColor = Color.Red
            End If

            If String.IsNullOrEmpty(FileText.Text) Then
                FileName.ForeColor = Color.Red
            End If

            MsgBox("Please fix all labels in red and add some files!")

        ElseIf String.IsNullOrEmpty(AppText.Text) Then

            ' Reached only with files present, so from here on each branch marks only its own
            ' field and the ones checked after it.
            AppName.ForeColor = Color.Red

            If String.IsNullOrEmpty(VersionText.Text) Then
                Version.ForeColor = Color.Red
            End If

            If String.IsNullOrEmpty(VendorText.Text) Then
                Vendor.ForeColor = Color.Red
            End If

            If String.IsNullOrEmpty(FileText.Text) Then
                FileName.ForeColor = Color.Red
            End If

            MsgBox("Please fix all labels in red.")

        ElseIf String.IsNullOrEmpty(VersionText.Text) Then

            Version.ForeColor = Color.Red

            If String.IsNullOrEmpty(VendorText.Text) Then
                Vendor.ForeColor = Color.Red
            End If

            If String.IsNullOrEmpty(FileText.Text) Then
                FileName.ForeColor = Color.Red
            End If

            MsgBox("Please fix all labels in red.")

        ElseIf String.IsNullOrEmpty(VendorText.Text) Then

            Vendor.ForeColor = Color.Red

            If String.IsNullOrEmpty(FileText.Text) Then
                FileName.ForeColor = Color.Red
            End If

            MsgBox("Please fix all labels in red.")

        ElseIf String.IsNullOrEmpty(FileText.Text) Then

            FileName.ForeColor = Color.Red

            MsgBox("Please fix all labels in red.")

        ElseIf FileType.SelectedItem Is "OTA (.jad)" AndAlso File.Exists(My.Settings.InstallDir & "\" & FileText.Text & ".jad") Then
            ' An existing .jad stops the OTA type here. The other types check their own files below.
            FileName.ForeColor = Color.Red

            MsgBox("Your " & FileText.Text & " already exists. Please delete it or choose another file name.")

            Dim MyFile As String = My.Settings.InstallDir & "\" & FileText.Text & ".jad"

            Dim MyStreamReaderObject As StreamReader
            MyStreamReaderObject = New StreamReader(MyFile)
            MyStreamReaderObject.Close()

        Else

            ' CHECKS END                                '

            If FileType.SelectedItem Is "OTA (.jad)" Then

                ' Resets the labels a failed check may have turned red. The other three writers do
                ' the same.
                AppName.ForeColor = Color.Black
                Version.ForeColor = Color.Black
                Vendor.ForeColor = Color.Black
                FileName.ForeColor = Color.Black


                If (IO.File.Exists(My.Settings.InstallDir & "\" & FileText.Text & ".jad")) Then
                    ToolStripStatusLabel1.Text = FileText.Text & ".jad already exists, delete or rename it..."
                    MsgBox(FileText.Text & ".jad already exists, delete or rename it!")
                Else

                    ' ----------------- '
                    ' OTA OR DESKTOP?	'
                    ' ----------------- '

                    ' YOU HAVE CHOSEN A .JAD FILE
                    ToolStripStatusLabel1.Text = "Creating .jad file for your OTA..."
                    ' The wait cursor is shown, then the UI thread sleeps for one second before
                    ' the file is written.
                    Me.UseWaitCursor = True
                    Sleep(1000)
                    Dim objStreamWriter As StreamWriter

                    'Create a new file
                    objStreamWriter = New StreamWriter(My.Settings.InstallDir & "\" & FileText.Text & ".jad")


                    'Write to the file
                    objStreamWriter.WriteLine("MIDlet-Name: " & AppText.Text)
                    ' The .jad body is four header lines, e.g. "MIDlet-Name: MyApp", then the list
                    ' lines. The StreamWriter creates the file, and the File.Exists check above
                    ' keeps an older file from being overwritten.
                    objStreamWriter.WriteLine("MIDlet-Version: " & VersionText.Text)
                    objStreamWriter.WriteLine("MIDlet-Vendor: " & VendorText.Text)
                    objStreamWriter.WriteLine("MIDlet-Description: " & Description.Text)

                    ' All URL lines are written first, then all size lines, each in drop order.
                    For Each Item As String In FileBox.Items
                        objStreamWriter.WriteLine(Item)
                    Next
                    For Each Item As String In SizeBox.Items
                        objStreamWriter.WriteLine(Item)
                    Next

                    objStreamWriter.Close()


                    ToolStripStatusLabel1.Text = ".jad file created for your OTA..."
                    '	Write .JAD File
                    ' ----------------- '

                    ' ----------------- '
                    ' CREATE .HTACCESS	'

                    If (IO.File.Exists(My.Settings.InstallDir & "\.htaccess")) Then

                    Else
                        ' The .htaccess goes beside the .jad in InstallDir, only when none exists
                        ' there.
                        ToolStripStatusLabel1.Text = "Creating .htaccess file for your OTA..."
                        Dim objStreamWriter2 As StreamWriter

                        'Create a new file
                        objStreamWriter2 = New StreamWriter(My.Settings.InstallDir & "\.htaccess")

                        'Write to the file

                        objStreamWriter2.WriteLine("AddType text/vnd.sun.j2me.app-descriptor .jad")
                        ' These two lines tell the web server which MIME types to send for .jad
                        ' and .cod files. A .htaccess that already exists is left as it is.
                        objStreamWriter2.WriteLine("AddType application/vnd.rim.cod .cod")

                        objStreamWriter2.Close()
                        ToolStripStatusLabel1.Text = ".htaccess file created for your OTA..."
                    End If

                    '	CREATE .HTACCESS	'
                    ' ----------------- '


                    ToolStripStatusLabel1.Text = "Your " & FileText.Text & ".jad is ready to go!"
                    MsgBox("Your " & FileText.Text & ".jad is ready to go!")
                    Me.UseWaitCursor = False
                End If
            End If

            ' END OF OTA

            If FileType.SelectedItem Is "Desktop (.alx)" Then

                ' Writes the XML .alx into InstallDir. Name, description and vendor are escaped.
                ' The version text and the file names are written as they stand.
                AppName.ForeColor = Color.Black
                Version.ForeColor = Color.Black
                Vendor.ForeColor = Color.Black
                FileName.ForeColor = Color.Black


                ' An existing .alx of the same name stops this type, and nothing is overwritten.
                If (IO.File.Exists(My.Settings.InstallDir & "\" & FileText.Text & ".alx")) Then
                    ToolStripStatusLabel1.Text = FileText.Text & ".alx already exists, delete or rename it..."
                    MsgBox(FileText.Text & ".alx already exists, delete or rename it!")
                Else


                    ' YOU HAVE CHOSEN AN .ALX FILE
                    ToolStripStatusLabel1.Text = "Creating .alx file for your Desktop Install..."
                    ' Same pattern as the .jad: wait cursor, a one-second sleep, then the write.
                    Me.UseWaitCursor = True
                    Sleep(1000)
                    Dim objStreamWriter3 As StreamWriter

                    'Create a new file
                    objStreamWriter3 = New StreamWriter(My.Settings.InstallDir & "\" & FileText.Text & ".alx")

                    'Write to the file
                    objStreamWriter3.WriteLine("<loader version=" & Chr(34) & "1.0" & Chr(34) & ">")
                    ' The application name is used both as the id attribute and as the name
                    ' element. Escape keeps an &, < or quote in the text from breaking the XML.
                    objStreamWriter3.WriteLine(vbTab & "<application id=" & Chr(34) & Security.SecurityElement.Escape(AppText.Text) & Chr(34) & ">")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<name>" & Security.SecurityElement.Escape(AppText.Text) & "</name>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<description>" & Security.SecurityElement.Escape(Description.Text) & "</description>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<version>" & VersionText.Text & "</version>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<vendor>" & Security.SecurityElement.Escape(VendorText.Text) & "</vendor>")
                    ' The fileset element wraps the optional directory and the list of .cod names.
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<fileset Java=" & Chr(34) & "1.0" & Chr(34) & ">")

                    ' JavaBox is only shown for the .alx and All types. When it is ticked the
                    ' directory element reads Java, otherwise it is empty.
                    If JavaBox.Checked Then
                        objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "<directory>Java</directory>")
                    Else
                        objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "<directory></directory>")
                    End If


                    objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "<files>")

                    ' Each bare file name from ALXBox becomes one line inside the files element,
                    ' e.g. a tab-indented app.cod.
                    For Each Item As String In ALXBox.Items
                        objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & vbTab & Item)
                    Next

                    objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "</files>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "</fileset>")
                    objStreamWriter3.WriteLine(vbTab & "</application>")
                    objStreamWriter3.WriteLine("</loader>")

                    objStreamWriter3.Close()


                    ToolStripStatusLabel1.Text = ".alx file created for your Desktop Install..."
                    ToolStripStatusLabel1.Text = "Your " & FileText.Text & ".alx is ready to go!"
                    MsgBox("Your " & FileText.Text & ".alx is ready to go!")
                    Me.UseWaitCursor = False

                End If
            End If

            ' END OF ALX

            If FileType.SelectedItem Is "JavaLoader (.bat)" Then

                AppName.ForeColor = Color.Black
                Version.ForeColor = Color.Black
                Vendor.ForeColor = Color.Black
                FileName.ForeColor = Color.Black

                ' The loader program is fetched into InstallDir only when it is missing. A failed
                ' download only shows a message, and the .bat below is still written.
                If (IO.File.Exists(My.Settings.InstallDir & "\JavaLoader.exe")) Then
                Else
                    Try
                        My.Computer.Network.DownloadFile("https://www.app-site.example/JavaLoader.exe", My.Settings.InstallDir & "\JavaLoader.exe")
                    Catch ex As Exception
                        MsgBox("JavaLoader.exe could not be downloaded")
                    End Try

                End If

                ' An existing .bat of the same name is kept, and nothing is written.
                If (IO.File.Exists(My.Settings.InstallDir & "\" & FileText.Text & ".bat")) Then
                    ToolStripStatusLabel1.Text = FileText.Text & ".bat already exists, delete or rename it..."
                    MsgBox(".bat already exists, delete or rename it!")
                Else


                    ' YOU HAVE CHOSEN A .BAT FILE

                    ToolStripStatusLabel1.Text = "Writing Batch file for use with JavaLoader.exe..."
                    Me.UseWaitCursor = True
                    Sleep(1000)
                    Dim objStreamWriter As StreamWriter

                    'Create a new file
                    objStreamWriter = New StreamWriter(My.Settings.InstallDir & "\" & FileText.Text & ".bat")

                    'Write to the file


                    For Each Item As String In ALXBox.Items
                        ' One command per dropped file, e.g. "javaloader.exe -usb load app.cod".
                        ' The names carry no path, so the script needs the .cod files in its own
                        ' folder.
                        objStreamWriter.WriteLine("javaloader.exe -usb load " & Item)
                    Next

                    objStreamWriter.Close()

                    ToolStripStatusLabel1.Text = FileText.Text & ".bat made, place in JavaLoader folder with .cods and launch..."
                    MsgBox(".bat written, place in JavaLoader.exe folder with .cods and launch...")
                    Me.UseWaitCursor = False
                End If
            End If

            ' END OF BAT
            If FileType.SelectedItem Is "All" Then

                ' Runs the .jad (with .htaccess), .alx and .bat writers one after another. Each
                ' has its own existence check, so a file already present skips only that step.
                AppName.ForeColor = Color.Black
                Version.ForeColor = Color.Black
                Vendor.ForeColor = Color.Black
                FileName.ForeColor = Color.Black

                ' This check only stops the .jad step. The .alx and .bat steps still run.
                If (IO.File.Exists(My.Settings.InstallDir & "\" & FileText.Text & ".jad")) Then
                    ToolStripStatusLabel1.Text = FileText.Text & ".jad already exists, delete or rename it..."
                    MsgBox(FileText.Text & ".jad already exists, delete or rename it!")
                Else

                    ' YOU HAVE CHOSEN A .JAD FILE
                    ToolStripStatusLabel1.Text = "Creating .jad file for your OTA..."
                    Me.UseWaitCursor = True
                    Sleep(1000)
                    Dim objStreamWriter As StreamWriter

                    'Create a new file
                    objStreamWriter = New StreamWriter(My.Settings.InstallDir & "\" & FileText.Text & ".jad")


                    'Write to the file
                    objStreamWriter.WriteLine("MIDlet-Name: " & AppText.Text)
                    objStreamWriter.WriteLine("MIDlet-Version: " & VersionText.Text)
                    objStreamWriter.WriteLine("MIDlet-Vendor: " & VendorText.Text)
                    objStreamWriter.WriteLine("MIDlet-Description: " & Description.Text)

                    For Each Item As String In FileBox.Items
                        objStreamWriter.WriteLine(Item)
                    Next
                    For Each Item As String In SizeBox.Items
                        objStreamWriter.WriteLine(Item)
                    Next

                    objStreamWriter.Close()

                    ToolStripStatusLabel1.Text = FileText.Text & ".jad created for your OTA..."
                    '	Write .JAD File
                    ' ----------------- '

                    ' ----------------- '
                    ' CREATE .HTACCESS	'

                    If (IO.File.Exists(My.Settings.InstallDir & "\.htaccess")) Then

                        '	CREATE .HTACCESS	'
                        ' ----------------- '
                    Else

                        ToolStripStatusLabel1.Text = "Creating .htaccess file for your OTA..."
                        Dim objStreamWriter2 As StreamWriter

                        'Create a new file
                        objStreamWriter2 = New StreamWriter(My.Settings.InstallDir & "\.htaccess")

                        'Write to the file

                        objStreamWriter2.WriteLine("AddType text/vnd.sun.j2me.app-descriptor .jad")
                        objStreamWriter2.WriteLine("AddType application/vnd.rim.cod .cod")

                        objStreamWriter2.Close()
                        ToolStripStatusLabel1.Text = ".htaccess file created for your OTA..."
                    End If
                End If

                ' Skips only the .alx step. The cursor is reset here because the closing reset
                ' below is not reached until the .bat step has run.
                If (IO.File.Exists(My.Settings.InstallDir & "\" & FileText.Text & ".alx")) Then

                    ToolStripStatusLabel1.Text = FileText.Text & ".alx already exists, delete or rename it..."
                    MsgBox(FileText.Text & ".alx already exists, delete or rename it!")
                    Me.UseWaitCursor = False


                Else
                    ' YOU HAVE CHOSEN AN .ALX FILE
                    ToolStripStatusLabel1.Text = "Creating .alx file for your Desktop Install..."
                    Sleep(1000)
                    Dim objStreamWriter3 As StreamWriter

                    'Create a new file
                    objStreamWriter3 = New StreamWriter(My.Settings.InstallDir & "\" & FileText.Text & ".alx")

                    'Write to the file
                    objStreamWriter3.WriteLine("<loader version=" & Chr(34) & "1.0" & Chr(34) & ">")
                    objStreamWriter3.WriteLine(vbTab & "<application id=" & Chr(34) & Security.SecurityElement.Escape(AppText.Text) & Chr(34) & ">")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<name>" & Security.SecurityElement.Escape(AppText.Text) & "</name>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<description>" & Security.SecurityElement.Escape(Description.Text) & "</description>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<version>" & VersionText.Text & "</version>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<vendor>" & Security.SecurityElement.Escape(VendorText.Text) & "</vendor>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "<fileset Java=" & Chr(34) & "1.0" & Chr(34) & ">")

                    If JavaBox.Checked Then
                        objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "<directory>Java</directory>")
                    Else
                        objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "<directory></directory>")
                    End If


                    objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "<files>")

                    For Each Item As String In ALXBox.Items
                        objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & vbTab & Item)
                    Next

                    objStreamWriter3.WriteLine(vbTab & vbTab & vbTab & "</files>")
                    objStreamWriter3.WriteLine(vbTab & vbTab & "</fileset>")
                    objStreamWriter3.WriteLine(vbTab & "</application>")
                    objStreamWriter3.WriteLine("</loader>")

                    objStreamWriter3.Close()
                    ToolStripStatusLabel1.Text = FileText.Text & ".alx created for your Desktop Install..."

                End If

                ' Skips only the .bat step, and with it the loader download.
                If (IO.File.Exists(My.Settings.InstallDir & "\" & FileText.Text & ".bat")) Then

                    ToolStripStatusLabel1.Text = FileText.Text & ".bat already exists, delete or rename it..."
                    MsgBox(".bat already exists, delete or rename it!")
                    Me.UseWaitCursor = False
                Else

                    ' Same fetch-if-missing step as the single .bat type, tried only when the .bat
                    ' will be written.
                    If (IO.File.Exists(My.Settings.InstallDir & "\JavaLoader.exe")) Then
                    Else
                        Try
                            My.Computer.Network.DownloadFile("https://www.app-site.example/JavaLoader.exe", My.Settings.InstallDir & "\JavaLoader.exe")
                        Catch ex As Exception
                            MsgBox("JavaLoader.exe could not be downloaded")
                        End Try

                    End If

                    ' YOU HAVE CHOSEN A .BAT FILE
                    ToolStripStatusLabel1.Text = "Writing Batch file for use with JavaLoader.exe..."
                    Dim objStreamWriter As StreamWriter

                    'Create a new file
                    objStreamWriter = New StreamWriter(My.Settings.InstallDir & "\" & FileText.Text & ".bat")

                    'Write to the file

                    For Each Item As String In ALXBox.Items
                        objStreamWriter.WriteLine("javaloader.exe -usb load " & Item)
                    Next

                    objStreamWriter.Close()
                End If

                ' The cursor reset and the closing status and message follow whether or not any
                ' step was skipped.
                Me.UseWaitCursor = False

                ToolStripStatusLabel1.Text = FileText.Text & ".bat made, place in JavaLoader folder with .cods and launch..."
                ToolStripStatusLabel1.Text = "Your " & FileText.Text & "'s .alx, .bat, and .jad are ready to go!"
                MsgBox("Your " & FileText.Text & "'s .alx, .bat, and .jad are ready to go!")

            End If

        End If
    End Sub

    ''' <summary>
    ''' Empties every text field and all three lists. The lists are cleared together so their
    ''' indexes stay matched.
    ''' </summary>
    Private Sub ClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAll.Click
        AppText.Text = ""
        VersionText.Text = ""
        VendorText.Text = ""
        FileText.Text = ""
        Description.Text = ""
        SizeBox.Items.Clear()
        FileBox.Items.Clear()
        ALXBox.Items.Clear()
    End Sub

    ''' <summary>
    ''' Clears only the fields whose checkbox is ticked. FilesBox clears the three lists as one
    ''' unit, so one list can never be emptied while the others stay filled.
    ''' </summary>
    Private Sub Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear.Click
        If NameBox.Checked Then
            AppText.Text = ""
        End If

        If VersionBox.Checked Then
            VersionText.Text = ""
        End If

        If VendorBox.Checked Then
            VendorText.Text = ""
        End If

        If FileNameBox.Checked Then
            FileText.Text = ""
        End If

        If DescBox.Checked Then
            Description.Text = ""
        End If

        If FilesBox.Checked Then
            SizeBox.Items.Clear()
            FileBox.Items.Clear()
            ALXBox.Items.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Shows JavaBox for the .alx and All types and hides it for OTA. Any other selection leaves it
    ''' as it was.
    ''' </summary>
    Private Sub FileType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileType.SelectedIndexChanged

        'DISPLAY JAVA FOLDER CHECKBOX
        If FileType.SelectedItem Is "Desktop (.alx)" Then
            JavaBox.Show()
        End If

        If FileType.SelectedItem Is "All" Then
            JavaBox.Show()
        End If

        If FileType.SelectedItem Is "OTA (.jad)" Then
            JavaBox.Hide()
        End If

    End Sub

    'IS THE PROGRAM ON TOP CHECKBOX TICKED            '
    Private Sub OnTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnTop.CheckedChanged
        ' Keeps the form's TopMost in step with the checkbox, both when it is ticked and when it
        ' is cleared.
        If OnTop.Checked Then
            Me.TopMost = True
        End If
        If OnTop.Checked = False Then
            Me.TopMost = False
        End If
    End Sub

    ''' <summary>
    ''' Process.Start hands the address to the shell, which opens it with the default handler.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start("www.app-site.example/donate.html")
    End Sub

    ''' <summary>
    ''' Downloads a small version file into InstallDir, compares each of its lines with a fixed
    ''' version string, and deletes the file again.
    ''' </summary>
    Private Sub UpdateBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateBox.Click

        Try
            ' An old copy is removed first so the download writes a fresh file. Both branches then
            ' sleep for two seconds on the UI thread.
            If (IO.File.Exists(My.Settings.InstallDir & "\caj.txt")) Then
                File.Delete(My.Settings.InstallDir & "\caj.txt")
                ' DownloadFile is a blocking call on the UI thread. A failure here ends in the Catch
                ' below.
                My.Computer.Network.DownloadFile("http://www.app-site.example/caj.txt", My.Settings.InstallDir & "\caj.txt")

                Sleep(2000)

            Else
                My.Computer.Network.DownloadFile("http://www.app-site.example/caj.txt", My.Settings.InstallDir & "\caj.txt")

                Sleep(2000)

            End If

            ' Using disposes the reader even if reading throws, so the final File.Delete does not
            ' hit an open file.
            Using sr As StreamReader = New StreamReader(My.Settings.InstallDir & "\caj.txt")

                Dim line As String
                ' Each line is judged on its own, so a file with several non-empty lines shows one
                ' message for each line.
                Do
                    line = sr.ReadLine()
                    ' Read lines from the file until the end of
                    ' the file is reached.
                    If line = "1.3" Then
                        MsgBox("You have the latest version of Create-A-JAD")
                    ElseIf line = "" Then
                        ' In a Do...Loop Until, Continue Do jumps to the Until test, so the reader
                        ' moves on to the next line.
                        Continue Do
                    Else
                        Dim msg, title As String
                        Dim style As MsgBoxStyle
                        Dim response As MsgBoxResult
                        msg = "You do not have the latest version of Create-A-JAD. Would you like to download it?"    ' Set prompt.
                        ' DefaultButton2 makes No the default, so pressing Enter declines the
                        ' download.
                        style = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Critical Or MsgBoxStyle.YesNo

                        title = "Download Latest?"    ' Set title.
                        ' Display message.
                        response = MsgBox(msg, style, title)

                        If response = MsgBoxResult.Yes Then
                            ' Only a Yes answer opens the download page in the default handler. A
                            ' No just goes on to the next line.
                            Process.Start("http://www.forum-site.example/forum/downloads.php?do=file&id=46")

                        End If

                    End If
                Loop Until line Is Nothing
                sr.Close()
            End Using
        Catch ex As Exception

            ' Any failure to download, open or read caj.txt ends here. The file is still deleted
            ' below.
            MsgBox("The version could not be read")
        End Try

        ' Runs after both the success and the failure path, so the downloaded file never stays in
        ' InstallDir. File.Delete does not throw when the file is already absent.
        File.Delete(My.Settings.InstallDir & "\caj.txt")

    End Sub

End Class
