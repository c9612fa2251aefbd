<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
      Me.AppName = New System.Windows.Forms.Label
      Me.Version = New System.Windows.Forms.Label
      Me.Vendor = New System.Windows.Forms.Label
      Me.Create = New System.Windows.Forms.Button
      Me.AppText = New System.Windows.Forms.TextBox
      Me.VersionText = New System.Windows.Forms.TextBox
      Me.VendorText = New System.Windows.Forms.TextBox
      Me.FileTitle = New System.Windows.Forms.Label
      Me.FileText = New System.Windows.Forms.TextBox
      Me.FileName = New System.Windows.Forms.Label
      Me.ClearAll = New System.Windows.Forms.Button
      Me.FileBox = New System.Windows.Forms.ListBox
      Me.Description = New System.Windows.Forms.TextBox
      Me.Label1 = New System.Windows.Forms.Label
      Me.SizeBox = New System.Windows.Forms.ListBox
      Me.Clear = New System.Windows.Forms.Button
      Me.NameBox = New System.Windows.Forms.CheckBox
      Me.VersionBox = New System.Windows.Forms.CheckBox
      Me.DescBox = New System.Windows.Forms.CheckBox
      Me.VendorBox = New System.Windows.Forms.CheckBox
      Me.FilesBox = New System.Windows.Forms.CheckBox
      Me.FileNameBox = New System.Windows.Forms.CheckBox
      Me.Label2 = New System.Windows.Forms.Label
      Me.FileType = New System.Windows.Forms.ComboBox
      Me.ALXBox = New System.Windows.Forms.ListBox
      Me.JavaBox = New System.Windows.Forms.CheckBox
      Me.Label3 = New System.Windows.Forms.Label
      Me.FileCount = New System.Windows.Forms.Label
      Me.Info = New System.Windows.Forms.Label
      Me.OnTop = New System.Windows.Forms.CheckBox
      Me.PictureBox1 = New System.Windows.Forms.PictureBox
      Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
      Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
      Me.TextBox1 = New System.Windows.Forms.TextBox
      Me.Label4 = New System.Windows.Forms.Label
      Me.Browse = New System.Windows.Forms.Button
      Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
      Me.UpdateBox = New System.Windows.Forms.Button
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.StatusStrip1.SuspendLayout()
      Me.SuspendLayout()
      '
      'AppName
      '
      Me.AppName.AutoSize = True
      Me.AppName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.AppName.Location = New System.Drawing.Point(8, 13)
      Me.AppName.Name = "AppName"
      Me.AppName.Size = New System.Drawing.Size(110, 13)
      Me.AppName.TabIndex = 0
      Me.AppName.Text = "Application Name:"
      '
      'Version
      '
      Me.Version.AutoSize = True
      Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Version.Location = New System.Drawing.Point(65, 63)
      Me.Version.Name = "Version"
      Me.Version.Size = New System.Drawing.Size(53, 13)
      Me.Version.TabIndex = 1
      Me.Version.Text = "Version:"
      '
      'Vendor
      '
      Me.Vendor.AutoSize = True
      Me.Vendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Vendor.Location = New System.Drawing.Point(67, 88)
      Me.Vendor.Name = "Vendor"
      Me.Vendor.Size = New System.Drawing.Size(51, 13)
      Me.Vendor.TabIndex = 2
      Me.Vendor.Text = "Vendor:"
      '
      'Create
      '
      Me.Create.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Create.Location = New System.Drawing.Point(340, 386)
      Me.Create.Name = "Create"
      Me.Create.Size = New System.Drawing.Size(90, 27)
      Me.Create.TabIndex = 6
      Me.Create.Text = "Create It!"
      Me.Create.UseVisualStyleBackColor = True
      '
      'AppText
      '
      Me.AppText.Location = New System.Drawing.Point(128, 6)
      Me.AppText.Name = "AppText"
      Me.AppText.Size = New System.Drawing.Size(302, 20)
      Me.AppText.TabIndex = 1
      '
      'VersionText
      '
      Me.VersionText.Location = New System.Drawing.Point(128, 56)
      Me.VersionText.Name = "VersionText"
      Me.VersionText.Size = New System.Drawing.Size(302, 20)
      Me.VersionText.TabIndex = 3
      '
      'VendorText
      '
      Me.VendorText.Location = New System.Drawing.Point(128, 81)
      Me.VendorText.Name = "VendorText"
      Me.VendorText.Size = New System.Drawing.Size(302, 20)
      Me.VendorText.TabIndex = 4
      '
      'FileTitle
      '
      Me.FileTitle.AutoSize = True
      Me.FileTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.FileTitle.Location = New System.Drawing.Point(12, 103)
      Me.FileTitle.Name = "FileTitle"
      Me.FileTitle.Size = New System.Drawing.Size(305, 13)
      Me.FileTitle.TabIndex = 7
      Me.FileTitle.Text = ".COD Files: (You must drag all files required at once)"
      '
      'FileText
      '
      Me.FileText.Location = New System.Drawing.Point(86, 328)
      Me.FileText.Name = "FileText"
      Me.FileText.Size = New System.Drawing.Size(209, 20)
      Me.FileText.TabIndex = 5
      '
      'FileName
      '
      Me.FileName.AutoSize = True
      Me.FileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.FileName.Location = New System.Drawing.Point(11, 335)
      Me.FileName.Name = "FileName"
      Me.FileName.Size = New System.Drawing.Size(67, 13)
      Me.FileName.TabIndex = 9
      Me.FileName.Text = "File Name:"
      '
      'ClearAll
      '
      Me.ClearAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.ClearAll.Location = New System.Drawing.Point(339, 452)
      Me.ClearAll.Name = "ClearAll"
      Me.ClearAll.Size = New System.Drawing.Size(90, 27)
      Me.ClearAll.TabIndex = 12
      Me.ClearAll.Text = "Clear All"
      Me.ClearAll.UseVisualStyleBackColor = True
      '
      'FileBox
      '
      Me.FileBox.AllowDrop = True
      Me.FileBox.FormattingEnabled = True
      Me.FileBox.Location = New System.Drawing.Point(15, 119)
      Me.FileBox.Name = "FileBox"
      Me.FileBox.Size = New System.Drawing.Size(415, 199)
      Me.FileBox.TabIndex = 13
      '
      'Description
      '
      Me.Description.Location = New System.Drawing.Point(128, 31)
      Me.Description.Name = "Description"
      Me.Description.Size = New System.Drawing.Size(302, 20)
      Me.Description.TabIndex = 2
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(43, 38)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(75, 13)
      Me.Label1.TabIndex = 14
      Me.Label1.Text = "Description:"
      '
      'SizeBox
      '
      Me.SizeBox.AllowDrop = True
      Me.SizeBox.FormattingEnabled = True
      Me.SizeBox.Location = New System.Drawing.Point(15, 119)
      Me.SizeBox.Name = "SizeBox"
      Me.SizeBox.Size = New System.Drawing.Size(393, 199)
      Me.SizeBox.TabIndex = 16
      Me.SizeBox.Visible = False
      '
      'Clear
      '
      Me.Clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Clear.Location = New System.Drawing.Point(340, 419)
      Me.Clear.Name = "Clear"
      Me.Clear.Size = New System.Drawing.Size(90, 27)
      Me.Clear.TabIndex = 17
      Me.Clear.Text = "Clear"
      Me.Clear.UseVisualStyleBackColor = True
      '
      'NameBox
      '
      Me.NameBox.AutoSize = True
      Me.NameBox.Location = New System.Drawing.Point(15, 404)
      Me.NameBox.Name = "NameBox"
      Me.NameBox.Size = New System.Drawing.Size(109, 17)
      Me.NameBox.TabIndex = 18
      Me.NameBox.Text = "Application Name"
      Me.NameBox.UseVisualStyleBackColor = True
      '
      'VersionBox
      '
      Me.VersionBox.AutoSize = True
      Me.VersionBox.Location = New System.Drawing.Point(143, 404)
      Me.VersionBox.Name = "VersionBox"
      Me.VersionBox.Size = New System.Drawing.Size(61, 17)
      Me.VersionBox.TabIndex = 19
      Me.VersionBox.Text = "Version"
      Me.VersionBox.UseVisualStyleBackColor = True
      '
      'DescBox
      '
      Me.DescBox.AutoSize = True
      Me.DescBox.Location = New System.Drawing.Point(15, 427)
      Me.DescBox.Name = "DescBox"
      Me.DescBox.Size = New System.Drawing.Size(79, 17)
      Me.DescBox.TabIndex = 20
      Me.DescBox.Text = "Description"
      Me.DescBox.UseVisualStyleBackColor = True
      '
      'VendorBox
      '
      Me.VendorBox.AutoSize = True
      Me.VendorBox.Location = New System.Drawing.Point(143, 427)
      Me.VendorBox.Name = "VendorBox"
      Me.VendorBox.Size = New System.Drawing.Size(60, 17)
      Me.VendorBox.TabIndex = 21
      Me.VendorBox.Text = "Vendor"
      Me.VendorBox.UseVisualStyleBackColor = True
      '
      'FilesBox
      '
      Me.FilesBox.AutoSize = True
      Me.FilesBox.Location = New System.Drawing.Point(223, 404)
      Me.FilesBox.Name = "FilesBox"
      Me.FilesBox.Size = New System.Drawing.Size(47, 17)
      Me.FilesBox.TabIndex = 22
      Me.FilesBox.Text = "Files"
      Me.FilesBox.UseVisualStyleBackColor = True
      '
      'FileNameBox
      '
      Me.FileNameBox.AutoSize = True
      Me.FileNameBox.Location = New System.Drawing.Point(223, 427)
      Me.FileNameBox.Name = "FileNameBox"
      Me.FileNameBox.Size = New System.Drawing.Size(73, 17)
      Me.FileNameBox.TabIndex = 23
      Me.FileNameBox.Text = "File Name"
      Me.FileNameBox.UseVisualStyleBackColor = True
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.Location = New System.Drawing.Point(296, 332)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(39, 13)
      Me.Label2.TabIndex = 24
      Me.Label2.Text = "Type:"
      '
      'FileType
      '
      Me.FileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.FileType.FormattingEnabled = True
      Me.FileType.Items.AddRange(New Object() {"OTA (.jad)", "Desktop (.alx)", "JavaLoader (.bat)", "All"})
      Me.FileType.Location = New System.Drawing.Point(340, 329)
      Me.FileType.Name = "FileType"
      Me.FileType.Size = New System.Drawing.Size(90, 21)
      Me.FileType.TabIndex = 25
      '
      'ALXBox
      '
      Me.ALXBox.AllowDrop = True
      Me.ALXBox.FormattingEnabled = True
      Me.ALXBox.Location = New System.Drawing.Point(15, 119)
      Me.ALXBox.Name = "ALXBox"
      Me.ALXBox.Size = New System.Drawing.Size(401, 199)
      Me.ALXBox.TabIndex = 26
      Me.ALXBox.Visible = False
      '
      'JavaBox
      '
      Me.JavaBox.AutoSize = True
      Me.JavaBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.JavaBox.Location = New System.Drawing.Point(15, 381)
      Me.JavaBox.Name = "JavaBox"
      Me.JavaBox.Size = New System.Drawing.Size(206, 17)
      Me.JavaBox.TabIndex = 27
      Me.JavaBox.Text = "COD Files will be in Java Folder"
      Me.JavaBox.UseVisualStyleBackColor = True
      Me.JavaBox.Visible = False
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.Location = New System.Drawing.Point(307, 483)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(138, 13)
      Me.Label3.TabIndex = 28
      Me.Label3.Text = "author@mail.example"
      '
      'FileCount
      '
      Me.FileCount.AutoSize = True
      Me.FileCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.FileCount.Location = New System.Drawing.Point(339, 105)
      Me.FileCount.Name = "FileCount"
      Me.FileCount.Size = New System.Drawing.Size(0, 13)
      Me.FileCount.TabIndex = 29
      '
      'Info
      '
      Me.Info.AutoSize = True
      Me.Info.BackColor = System.Drawing.Color.White
      Me.Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Info.Location = New System.Drawing.Point(66, 202)
      Me.Info.Name = "Info"
      Me.Info.Size = New System.Drawing.Size(305, 24)
      Me.Info.TabIndex = 30
      Me.Info.Text = "Drag and Drop .COD Files Here"
      '
      'OnTop
      '
      Me.OnTop.AutoSize = True
      Me.OnTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.OnTop.Location = New System.Drawing.Point(15, 481)
      Me.OnTop.Name = "OnTop"
      Me.OnTop.Size = New System.Drawing.Size(111, 17)
      Me.OnTop.TabIndex = 31
      Me.OnTop.Text = "Always On Top"
      Me.OnTop.UseVisualStyleBackColor = True
      '
      'PictureBox1
      '
      Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
      Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
      Me.PictureBox1.Location = New System.Drawing.Point(15, 452)
      Me.PictureBox1.Name = "PictureBox1"
      Me.PictureBox1.Size = New System.Drawing.Size(92, 26)
      Me.PictureBox1.TabIndex = 32
      Me.PictureBox1.TabStop = False
      '
      'StatusStrip1
      '
      Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
      Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
      Me.StatusStrip1.Name = "StatusStrip1"
      Me.StatusStrip1.Size = New System.Drawing.Size(445, 22)
      Me.StatusStrip1.SizingGrip = False
      Me.StatusStrip1.TabIndex = 84
      Me.StatusStrip1.Text = "StatusStrip1"
      '
      'ToolStripStatusLabel1
      '
      Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Cooper Black", 8.5!)
      Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
      Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(234, 17)
      Me.ToolStripStatusLabel1.Text = "Welcome to Create-A-JAD by teltetro"
      Me.ToolStripStatusLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
      '
      'TextBox1
      '
      Me.TextBox1.Location = New System.Drawing.Point(87, 354)
      Me.TextBox1.Name = "TextBox1"
      Me.TextBox1.Size = New System.Drawing.Size(247, 20)
      Me.TextBox1.TabIndex = 85
      '
      'Label4
      '
      Me.Label4.AutoSize = True
      Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.Location = New System.Drawing.Point(19, 361)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(59, 13)
      Me.Label4.TabIndex = 86
      Me.Label4.Text = "Save To:"
      '
      'Browse
      '
      Me.Browse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Browse.Location = New System.Drawing.Point(340, 354)
      Me.Browse.Name = "Browse"
      Me.Browse.Size = New System.Drawing.Size(90, 27)
      Me.Browse.TabIndex = 87
      Me.Browse.Text = "Browse"
      Me.Browse.UseVisualStyleBackColor = True
      '
      'UpdateBox
      '
      Me.UpdateBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.UpdateBox.Location = New System.Drawing.Point(146, 452)
      Me.UpdateBox.Name = "UpdateBox"
      Me.UpdateBox.Size = New System.Drawing.Size(154, 27)
      Me.UpdateBox.TabIndex = 88
      Me.UpdateBox.Text = "Check For Updates"
      Me.UpdateBox.UseVisualStyleBackColor = True
      '
      'Form1
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(445, 520)
      Me.Controls.Add(Me.UpdateBox)
      Me.Controls.Add(Me.Browse)
      Me.Controls.Add(Me.TextBox1)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.StatusStrip1)
      Me.Controls.Add(Me.PictureBox1)
      Me.Controls.Add(Me.OnTop)
      Me.Controls.Add(Me.Info)
      Me.Controls.Add(Me.FileCount)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.JavaBox)
      Me.Controls.Add(Me.FileType)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.FileNameBox)
      Me.Controls.Add(Me.FilesBox)
      Me.Controls.Add(Me.VendorBox)
      Me.Controls.Add(Me.DescBox)
      Me.Controls.Add(Me.VersionBox)
      Me.Controls.Add(Me.NameBox)
      Me.Controls.Add(Me.Clear)
      Me.Controls.Add(Me.Description)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.FileBox)
      Me.Controls.Add(Me.ClearAll)
      Me.Controls.Add(Me.FileText)
      Me.Controls.Add(Me.FileName)
      Me.Controls.Add(Me.FileTitle)
      Me.Controls.Add(Me.VendorText)
      Me.Controls.Add(Me.VersionText)
      Me.Controls.Add(Me.AppText)
      Me.Controls.Add(Me.Create)
      Me.Controls.Add(Me.Vendor)
      Me.Controls.Add(Me.Version)
      Me.Controls.Add(Me.AppName)
      Me.Controls.Add(Me.SizeBox)
      Me.Controls.Add(Me.ALXBox)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Name = "Form1"
      Me.Text = "Create-A-JAD"
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.StatusStrip1.ResumeLayout(False)
      Me.StatusStrip1.PerformLayout()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents AppName As System.Windows.Forms.Label
   Friend WithEvents Version As System.Windows.Forms.Label
   Friend WithEvents Vendor As System.Windows.Forms.Label
   Friend WithEvents Create As System.Windows.Forms.Button
   Friend WithEvents AppText As System.Windows.Forms.TextBox
   Friend WithEvents VersionText As System.Windows.Forms.TextBox
   Friend WithEvents VendorText As System.Windows.Forms.TextBox
   Friend WithEvents FileTitle As System.Windows.Forms.Label
   Friend WithEvents FileText As System.Windows.Forms.TextBox
   Friend WithEvents FileName As System.Windows.Forms.Label
   Friend WithEvents ClearAll As System.Windows.Forms.Button
   Friend WithEvents FileBox As System.Windows.Forms.ListBox
   Friend WithEvents Description As System.Windows.Forms.TextBox
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents SizeBox As System.Windows.Forms.ListBox
   Friend WithEvents Clear As System.Windows.Forms.Button
   Friend WithEvents NameBox As System.Windows.Forms.CheckBox
   Friend WithEvents VersionBox As System.Windows.Forms.CheckBox
   Friend WithEvents DescBox As System.Windows.Forms.CheckBox
   Friend WithEvents VendorBox As System.Windows.Forms.CheckBox
   Friend WithEvents FilesBox As System.Windows.Forms.CheckBox
   Friend WithEvents FileNameBox As System.Windows.Forms.CheckBox
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents FileType As System.Windows.Forms.ComboBox
   Friend WithEvents ALXBox As System.Windows.Forms.ListBox
   Friend WithEvents JavaBox As System.Windows.Forms.CheckBox
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents FileCount As System.Windows.Forms.Label
   Friend WithEvents Info As System.Windows.Forms.Label
   Friend WithEvents OnTop As System.Windows.Forms.CheckBox
   Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
   Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
   Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
   Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents Browse As System.Windows.Forms.Button
   Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
   Friend WithEvents UpdateBox As System.Windows.Forms.Button

End Class
