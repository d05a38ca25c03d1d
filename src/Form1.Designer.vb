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
        Me.pbProgress = New System.Windows.Forms.ProgressBar()
        Me.lblCurrentFile = New System.Windows.Forms.Label()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnSelectDirectory = New System.Windows.Forms.Button()
        Me.panSort = New System.Windows.Forms.Panel()
        Me.chk_ExcDupFnm = New System.Windows.Forms.CheckBox()
        Me.chk_IncludeViewImage = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chk_IncludeOpenFolder = New System.Windows.Forms.CheckBox()
        Me.chk_IncludeFilenames = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radNewest = New System.Windows.Forms.RadioButton()
        Me.radOldest = New System.Windows.Forms.RadioButton()
        Me.radDate = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radFolder = New System.Windows.Forms.RadioButton()
        Me.radName = New System.Windows.Forms.RadioButton()
        Me.panFilter = New System.Windows.Forms.Panel()
        Me.radFilterDisable = New System.Windows.Forms.RadioButton()
        Me.radContains = New System.Windows.Forms.RadioButton()
        Me.radPrefix = New System.Windows.Forms.RadioButton()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panExt = New System.Windows.Forms.Panel()
        Me.cbTif = New System.Windows.Forms.CheckBox()
        Me.cbGif = New System.Windows.Forms.CheckBox()
        Me.cbPng = New System.Windows.Forms.CheckBox()
        Me.cbJpg = New System.Windows.Forms.CheckBox()
        Me.cbBmp = New System.Windows.Forms.CheckBox()
        Me.cbAll = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panSaveFile = New System.Windows.Forms.Panel()
        Me.btn_Help3 = New System.Windows.Forms.Button()
        Me.btn_Help2 = New System.Windows.Forms.Button()
        Me.btn_Help1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_SaveConfig = New System.Windows.Forms.Button()
        Me.lblSaveFile = New System.Windows.Forms.Label()
        Me.btnSaveFile = New System.Windows.Forms.Button()
        Me.btn_LoadConfig = New System.Windows.Forms.Button()
        Me.txtStartDirectory = New System.Windows.Forms.TextBox()
        Me.txtCatalogTitle = New System.Windows.Forms.TextBox()
        Me.lblCatalogTitle = New System.Windows.Forms.Label()
        Me.pic_PrinodorHome = New System.Windows.Forms.PictureBox()
        Me.lbl_Copyright = New System.Windows.Forms.Label()
        Me.lbl_Rights = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rad_Size7 = New System.Windows.Forms.RadioButton()
        Me.btn_Help8 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rad_Size6 = New System.Windows.Forms.RadioButton()
        Me.rad_Size5 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pic_ImageSize = New System.Windows.Forms.PictureBox()
        Me.rad_Size4 = New System.Windows.Forms.RadioButton()
        Me.rad_Size3 = New System.Windows.Forms.RadioButton()
        Me.rad_Size2 = New System.Windows.Forms.RadioButton()
        Me.rad_Size1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_Purchase = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btn_BackColor = New System.Windows.Forms.Button()
        Me.chk_ThumbsOverwrite = New System.Windows.Forms.CheckBox()
        Me.chk_ThumbsAutoCreate = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn_Help4 = New System.Windows.Forms.Button()
        Me.btn_Help5 = New System.Windows.Forms.Button()
        Me.btn_Help6 = New System.Windows.Forms.Button()
        Me.btn_Help7 = New System.Windows.Forms.Button()
        Me.panSort.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panFilter.SuspendLayout()
        Me.panExt.SuspendLayout()
        Me.panSaveFile.SuspendLayout()
        CType(Me.pic_PrinodorHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.pic_ImageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbProgress
        '
        Me.pbProgress.Enabled = False
        Me.pbProgress.Location = New System.Drawing.Point(20, 526)
        Me.pbProgress.Name = "pbProgress"
        Me.pbProgress.Size = New System.Drawing.Size(446, 23)
        Me.pbProgress.TabIndex = 0
        '
        'lblCurrentFile
        '
        Me.lblCurrentFile.Location = New System.Drawing.Point(20, 510)
        Me.lblCurrentFile.Name = "lblCurrentFile"
        Me.lblCurrentFile.Size = New System.Drawing.Size(446, 13)
        Me.lblCurrentFile.TabIndex = 1
        Me.lblCurrentFile.Text = "Progress Messages && Status Bar"
        Me.lblCurrentFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(152, 477)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(190, 29)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "Create Catalog"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnSelectDirectory
        '
        Me.btnSelectDirectory.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnSelectDirectory.Location = New System.Drawing.Point(428, 23)
        Me.btnSelectDirectory.Name = "btnSelectDirectory"
        Me.btnSelectDirectory.Size = New System.Drawing.Size(30, 20)
        Me.btnSelectDirectory.TabIndex = 4
        Me.btnSelectDirectory.Text = "..."
        Me.btnSelectDirectory.UseVisualStyleBackColor = False
        '
        'panSort
        '
        Me.panSort.BackColor = System.Drawing.Color.Gainsboro
        Me.panSort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSort.Controls.Add(Me.chk_ExcDupFnm)
        Me.panSort.Controls.Add(Me.chk_IncludeViewImage)
        Me.panSort.Controls.Add(Me.Label8)
        Me.panSort.Controls.Add(Me.chk_IncludeOpenFolder)
        Me.panSort.Controls.Add(Me.chk_IncludeFilenames)
        Me.panSort.Controls.Add(Me.Label7)
        Me.panSort.Controls.Add(Me.Panel1)
        Me.panSort.Controls.Add(Me.radDate)
        Me.panSort.Controls.Add(Me.Label1)
        Me.panSort.Controls.Add(Me.radFolder)
        Me.panSort.Controls.Add(Me.radName)
        Me.panSort.Location = New System.Drawing.Point(5, 228)
        Me.panSort.Name = "panSort"
        Me.panSort.Size = New System.Drawing.Size(475, 96)
        Me.panSort.TabIndex = 5
        '
        'chk_ExcDupFnm
        '
        Me.chk_ExcDupFnm.AutoSize = True
        Me.chk_ExcDupFnm.Location = New System.Drawing.Point(246, 70)
        Me.chk_ExcDupFnm.Name = "chk_ExcDupFnm"
        Me.chk_ExcDupFnm.Size = New System.Drawing.Size(162, 17)
        Me.chk_ExcDupFnm.TabIndex = 25
        Me.chk_ExcDupFnm.Text = "Exclude Duplicate Filenames"
        Me.chk_ExcDupFnm.UseVisualStyleBackColor = True
        '
        'chk_IncludeViewImage
        '
        Me.chk_IncludeViewImage.AutoSize = True
        Me.chk_IncludeViewImage.Checked = True
        Me.chk_IncludeViewImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_IncludeViewImage.Location = New System.Drawing.Point(88, 47)
        Me.chk_IncludeViewImage.Name = "chk_IncludeViewImage"
        Me.chk_IncludeViewImage.Size = New System.Drawing.Size(109, 17)
        Me.chk_IncludeViewImage.TabIndex = 10
        Me.chk_IncludeViewImage.Text = "View Image Links"
        Me.chk_IncludeViewImage.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label8.Location = New System.Drawing.Point(4, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(460, 2)
        Me.Label8.TabIndex = 9
        '
        'chk_IncludeOpenFolder
        '
        Me.chk_IncludeOpenFolder.AutoSize = True
        Me.chk_IncludeOpenFolder.Checked = True
        Me.chk_IncludeOpenFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_IncludeOpenFolder.Location = New System.Drawing.Point(88, 70)
        Me.chk_IncludeOpenFolder.Name = "chk_IncludeOpenFolder"
        Me.chk_IncludeOpenFolder.Size = New System.Drawing.Size(112, 17)
        Me.chk_IncludeOpenFolder.TabIndex = 8
        Me.chk_IncludeOpenFolder.Text = "Open Folder Links"
        Me.chk_IncludeOpenFolder.UseVisualStyleBackColor = True
        '
        'chk_IncludeFilenames
        '
        Me.chk_IncludeFilenames.AutoSize = True
        Me.chk_IncludeFilenames.Checked = True
        Me.chk_IncludeFilenames.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_IncludeFilenames.Location = New System.Drawing.Point(246, 48)
        Me.chk_IncludeFilenames.Name = "chk_IncludeFilenames"
        Me.chk_IncludeFilenames.Size = New System.Drawing.Size(73, 17)
        Me.chk_IncludeFilenames.TabIndex = 7
        Me.chk_IncludeFilenames.Text = "Filenames"
        Me.chk_IncludeFilenames.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Include:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.radNewest)
        Me.Panel1.Controls.Add(Me.radOldest)
        Me.Panel1.Location = New System.Drawing.Point(266, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(189, 31)
        Me.Panel1.TabIndex = 4
        '
        'radNewest
        '
        Me.radNewest.AutoSize = True
        Me.radNewest.Enabled = False
        Me.radNewest.Location = New System.Drawing.Point(92, 4)
        Me.radNewest.Name = "radNewest"
        Me.radNewest.Size = New System.Drawing.Size(83, 17)
        Me.radNewest.TabIndex = 1
        Me.radNewest.TabStop = True
        Me.radNewest.Text = "Newest First"
        Me.radNewest.UseVisualStyleBackColor = True
        '
        'radOldest
        '
        Me.radOldest.AutoSize = True
        Me.radOldest.Checked = True
        Me.radOldest.Enabled = False
        Me.radOldest.Location = New System.Drawing.Point(9, 4)
        Me.radOldest.Name = "radOldest"
        Me.radOldest.Size = New System.Drawing.Size(77, 17)
        Me.radOldest.TabIndex = 0
        Me.radOldest.TabStop = True
        Me.radOldest.Text = "Oldest First"
        Me.radOldest.UseVisualStyleBackColor = True
        '
        'radDate
        '
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(201, 9)
        Me.radDate.Name = "radDate"
        Me.radDate.Size = New System.Drawing.Size(48, 17)
        Me.radDate.TabIndex = 3
        Me.radDate.Text = "Date"
        Me.radDate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sort By:"
        '
        'radFolder
        '
        Me.radFolder.AutoSize = True
        Me.radFolder.Checked = True
        Me.radFolder.Location = New System.Drawing.Point(78, 9)
        Me.radFolder.Name = "radFolder"
        Me.radFolder.Size = New System.Drawing.Size(54, 17)
        Me.radFolder.TabIndex = 1
        Me.radFolder.TabStop = True
        Me.radFolder.Text = "Folder"
        Me.radFolder.UseVisualStyleBackColor = True
        '
        'radName
        '
        Me.radName.AutoSize = True
        Me.radName.Location = New System.Drawing.Point(138, 9)
        Me.radName.Name = "radName"
        Me.radName.Size = New System.Drawing.Size(53, 17)
        Me.radName.TabIndex = 0
        Me.radName.Text = "Name"
        Me.radName.UseVisualStyleBackColor = True
        '
        'panFilter
        '
        Me.panFilter.BackColor = System.Drawing.Color.Gainsboro
        Me.panFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panFilter.Controls.Add(Me.radFilterDisable)
        Me.panFilter.Controls.Add(Me.radContains)
        Me.panFilter.Controls.Add(Me.radPrefix)
        Me.panFilter.Controls.Add(Me.txtKey)
        Me.panFilter.Location = New System.Drawing.Point(5, 348)
        Me.panFilter.Name = "panFilter"
        Me.panFilter.Size = New System.Drawing.Size(223, 54)
        Me.panFilter.TabIndex = 6
        '
        'radFilterDisable
        '
        Me.radFilterDisable.AutoSize = True
        Me.radFilterDisable.Checked = True
        Me.radFilterDisable.Location = New System.Drawing.Point(12, 3)
        Me.radFilterDisable.Name = "radFilterDisable"
        Me.radFilterDisable.Size = New System.Drawing.Size(60, 17)
        Me.radFilterDisable.TabIndex = 4
        Me.radFilterDisable.TabStop = True
        Me.radFilterDisable.Text = "Disable"
        Me.radFilterDisable.UseVisualStyleBackColor = True
        '
        'radContains
        '
        Me.radContains.AutoSize = True
        Me.radContains.Location = New System.Drawing.Point(135, 3)
        Me.radContains.Name = "radContains"
        Me.radContains.Size = New System.Drawing.Size(66, 17)
        Me.radContains.TabIndex = 2
        Me.radContains.Text = "Contains"
        Me.radContains.UseVisualStyleBackColor = True
        '
        'radPrefix
        '
        Me.radPrefix.AutoSize = True
        Me.radPrefix.Location = New System.Drawing.Point(78, 3)
        Me.radPrefix.Name = "radPrefix"
        Me.radPrefix.Size = New System.Drawing.Size(51, 17)
        Me.radPrefix.TabIndex = 1
        Me.radPrefix.Text = "Prefix"
        Me.radPrefix.UseVisualStyleBackColor = True
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(11, 26)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(190, 20)
        Me.txtKey.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(91, 329)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "FILTER:"
        '
        'panExt
        '
        Me.panExt.BackColor = System.Drawing.Color.Gainsboro
        Me.panExt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panExt.Controls.Add(Me.cbTif)
        Me.panExt.Controls.Add(Me.cbGif)
        Me.panExt.Controls.Add(Me.cbPng)
        Me.panExt.Controls.Add(Me.cbJpg)
        Me.panExt.Controls.Add(Me.cbBmp)
        Me.panExt.Controls.Add(Me.cbAll)
        Me.panExt.Location = New System.Drawing.Point(237, 348)
        Me.panExt.Name = "panExt"
        Me.panExt.Size = New System.Drawing.Size(243, 54)
        Me.panExt.TabIndex = 9
        '
        'cbTif
        '
        Me.cbTif.AutoSize = True
        Me.cbTif.Location = New System.Drawing.Point(96, 29)
        Me.cbTif.Name = "cbTif"
        Me.cbTif.Size = New System.Drawing.Size(42, 17)
        Me.cbTif.TabIndex = 5
        Me.cbTif.Text = "TIF"
        Me.cbTif.UseVisualStyleBackColor = True
        '
        'cbGif
        '
        Me.cbGif.AutoSize = True
        Me.cbGif.Location = New System.Drawing.Point(32, 29)
        Me.cbGif.Name = "cbGif"
        Me.cbGif.Size = New System.Drawing.Size(43, 17)
        Me.cbGif.TabIndex = 4
        Me.cbGif.Text = "GIF"
        Me.cbGif.UseVisualStyleBackColor = True
        '
        'cbPng
        '
        Me.cbPng.AutoSize = True
        Me.cbPng.Checked = True
        Me.cbPng.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPng.Location = New System.Drawing.Point(95, 6)
        Me.cbPng.Name = "cbPng"
        Me.cbPng.Size = New System.Drawing.Size(49, 17)
        Me.cbPng.TabIndex = 3
        Me.cbPng.Text = "PNG"
        Me.cbPng.UseVisualStyleBackColor = True
        '
        'cbJpg
        '
        Me.cbJpg.AutoSize = True
        Me.cbJpg.Checked = True
        Me.cbJpg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbJpg.Location = New System.Drawing.Point(32, 6)
        Me.cbJpg.Name = "cbJpg"
        Me.cbJpg.Size = New System.Drawing.Size(46, 17)
        Me.cbJpg.TabIndex = 2
        Me.cbJpg.Text = "JPG"
        Me.cbJpg.UseVisualStyleBackColor = True
        '
        'cbBmp
        '
        Me.cbBmp.AutoSize = True
        Me.cbBmp.Location = New System.Drawing.Point(158, 6)
        Me.cbBmp.Name = "cbBmp"
        Me.cbBmp.Size = New System.Drawing.Size(49, 17)
        Me.cbBmp.TabIndex = 1
        Me.cbBmp.Text = "BMP"
        Me.cbBmp.UseVisualStyleBackColor = True
        '
        'cbAll
        '
        Me.cbAll.AutoSize = True
        Me.cbAll.Location = New System.Drawing.Point(158, 29)
        Me.cbAll.Name = "cbAll"
        Me.cbAll.Size = New System.Drawing.Size(45, 17)
        Me.cbAll.TabIndex = 0
        Me.cbAll.Text = "ALL"
        Me.cbAll.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(307, 329)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "FORMATS:"
        '
        'panSaveFile
        '
        Me.panSaveFile.BackColor = System.Drawing.Color.Gainsboro
        Me.panSaveFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panSaveFile.Controls.Add(Me.btn_Help3)
        Me.panSaveFile.Controls.Add(Me.btn_Help2)
        Me.panSaveFile.Controls.Add(Me.btn_Help1)
        Me.panSaveFile.Controls.Add(Me.Label2)
        Me.panSaveFile.Controls.Add(Me.btn_SaveConfig)
        Me.panSaveFile.Controls.Add(Me.lblSaveFile)
        Me.panSaveFile.Controls.Add(Me.btnSaveFile)
        Me.panSaveFile.Controls.Add(Me.btnSelectDirectory)
        Me.panSaveFile.Controls.Add(Me.btn_LoadConfig)
        Me.panSaveFile.Controls.Add(Me.txtStartDirectory)
        Me.panSaveFile.Controls.Add(Me.txtCatalogTitle)
        Me.panSaveFile.Controls.Add(Me.lblCatalogTitle)
        Me.panSaveFile.Location = New System.Drawing.Point(5, 30)
        Me.panSaveFile.Name = "panSaveFile"
        Me.panSaveFile.Size = New System.Drawing.Size(475, 174)
        Me.panSaveFile.TabIndex = 10
        '
        'btn_Help3
        '
        Me.btn_Help3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help3.Location = New System.Drawing.Point(258, 98)
        Me.btn_Help3.Name = "btn_Help3"
        Me.btn_Help3.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help3.TabIndex = 27
        Me.btn_Help3.Text = "?"
        Me.btn_Help3.UseVisualStyleBackColor = False
        '
        'btn_Help2
        '
        Me.btn_Help2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help2.Location = New System.Drawing.Point(315, 51)
        Me.btn_Help2.Name = "btn_Help2"
        Me.btn_Help2.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help2.TabIndex = 26
        Me.btn_Help2.Text = "?"
        Me.btn_Help2.UseVisualStyleBackColor = False
        '
        'btn_Help1
        '
        Me.btn_Help1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help1.Location = New System.Drawing.Point(298, 2)
        Me.btn_Help1.Name = "btn_Help1"
        Me.btn_Help1.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help1.TabIndex = 25
        Me.btn_Help1.Text = "?"
        Me.btn_Help1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(165, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Content Search Folder"
        '
        'btn_SaveConfig
        '
        Me.btn_SaveConfig.BackColor = System.Drawing.Color.Honeydew
        Me.btn_SaveConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SaveConfig.Location = New System.Drawing.Point(246, 144)
        Me.btn_SaveConfig.Name = "btn_SaveConfig"
        Me.btn_SaveConfig.Size = New System.Drawing.Size(94, 25)
        Me.btn_SaveConfig.TabIndex = 18
        Me.btn_SaveConfig.Text = "Save Config"
        Me.btn_SaveConfig.UseVisualStyleBackColor = False
        '
        'lblSaveFile
        '
        Me.lblSaveFile.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblSaveFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSaveFile.Location = New System.Drawing.Point(12, 78)
        Me.lblSaveFile.Name = "lblSaveFile"
        Me.lblSaveFile.Size = New System.Drawing.Size(448, 19)
        Me.lblSaveFile.TabIndex = 1
        Me.lblSaveFile.Text = "No File Chosen"
        Me.lblSaveFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSaveFile
        '
        Me.btnSaveFile.BackColor = System.Drawing.Color.Honeydew
        Me.btnSaveFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveFile.Location = New System.Drawing.Point(154, 48)
        Me.btnSaveFile.Name = "btnSaveFile"
        Me.btnSaveFile.Size = New System.Drawing.Size(158, 25)
        Me.btnSaveFile.TabIndex = 0
        Me.btnSaveFile.Text = "Choose Save File"
        Me.btnSaveFile.UseVisualStyleBackColor = False
        '
        'btn_LoadConfig
        '
        Me.btn_LoadConfig.BackColor = System.Drawing.Color.Honeydew
        Me.btn_LoadConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_LoadConfig.Location = New System.Drawing.Point(135, 144)
        Me.btn_LoadConfig.Name = "btn_LoadConfig"
        Me.btn_LoadConfig.Size = New System.Drawing.Size(94, 25)
        Me.btn_LoadConfig.TabIndex = 2
        Me.btn_LoadConfig.Text = "Load Config"
        Me.btn_LoadConfig.UseVisualStyleBackColor = False
        '
        'txtStartDirectory
        '
        Me.txtStartDirectory.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtStartDirectory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStartDirectory.Location = New System.Drawing.Point(12, 24)
        Me.txtStartDirectory.Name = "txtStartDirectory"
        Me.txtStartDirectory.ReadOnly = True
        Me.txtStartDirectory.Size = New System.Drawing.Size(410, 20)
        Me.txtStartDirectory.TabIndex = 2
        '
        'txtCatalogTitle
        '
        Me.txtCatalogTitle.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtCatalogTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCatalogTitle.Location = New System.Drawing.Point(12, 119)
        Me.txtCatalogTitle.Name = "txtCatalogTitle"
        Me.txtCatalogTitle.Size = New System.Drawing.Size(448, 20)
        Me.txtCatalogTitle.TabIndex = 11
        '
        'lblCatalogTitle
        '
        Me.lblCatalogTitle.AutoSize = True
        Me.lblCatalogTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatalogTitle.Location = New System.Drawing.Point(214, 101)
        Me.lblCatalogTitle.Name = "lblCatalogTitle"
        Me.lblCatalogTitle.Size = New System.Drawing.Size(46, 13)
        Me.lblCatalogTitle.TabIndex = 12
        Me.lblCatalogTitle.Text = "TITLE:"
        '
        'pic_PrinodorHome
        '
        Me.pic_PrinodorHome.Image = Global.ContentCatalogerPROlite.My.Resources.Resources.prinodor_2013_300x68
        Me.pic_PrinodorHome.Location = New System.Drawing.Point(509, 473)
        Me.pic_PrinodorHome.Name = "pic_PrinodorHome"
        Me.pic_PrinodorHome.Size = New System.Drawing.Size(300, 68)
        Me.pic_PrinodorHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic_PrinodorHome.TabIndex = 13
        Me.pic_PrinodorHome.TabStop = False
        '
        'lbl_Copyright
        '
        Me.lbl_Copyright.AutoSize = True
        Me.lbl_Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Copyright.Location = New System.Drawing.Point(565, 533)
        Me.lbl_Copyright.Name = "lbl_Copyright"
        Me.lbl_Copyright.Size = New System.Drawing.Size(228, 12)
        Me.lbl_Copyright.TabIndex = 14
        Me.lbl_Copyright.Text = "Copyright (c) 2013-2017, Prinodor Arts && Graphics."
        Me.lbl_Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Rights
        '
        Me.lbl_Rights.AutoSize = True
        Me.lbl_Rights.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Rights.Location = New System.Drawing.Point(623, 545)
        Me.lbl_Rights.Name = "lbl_Rights"
        Me.lbl_Rights.Size = New System.Drawing.Size(91, 12)
        Me.lbl_Rights.TabIndex = 15
        Me.lbl_Rights.Text = "All Rights Reserved."
        Me.lbl_Rights.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.rad_Size7)
        Me.Panel2.Controls.Add(Me.btn_Help8)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.rad_Size6)
        Me.Panel2.Controls.Add(Me.rad_Size5)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.pic_ImageSize)
        Me.Panel2.Controls.Add(Me.rad_Size4)
        Me.Panel2.Controls.Add(Me.rad_Size3)
        Me.Panel2.Controls.Add(Me.rad_Size2)
        Me.Panel2.Controls.Add(Me.rad_Size1)
        Me.Panel2.Location = New System.Drawing.Point(490, 28)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(335, 440)
        Me.Panel2.TabIndex = 16
        '
        'rad_Size7
        '
        Me.rad_Size7.AutoSize = True
        Me.rad_Size7.Location = New System.Drawing.Point(26, 20)
        Me.rad_Size7.Name = "rad_Size7"
        Me.rad_Size7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rad_Size7.Size = New System.Drawing.Size(82, 17)
        Me.rad_Size7.TabIndex = 33
        Me.rad_Size7.Text = "Tiny Square"
        Me.rad_Size7.UseVisualStyleBackColor = True
        '
        'btn_Help8
        '
        Me.btn_Help8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help8.Location = New System.Drawing.Point(244, 9)
        Me.btn_Help8.Name = "btn_Help8"
        Me.btn_Help8.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help8.TabIndex = 32
        Me.btn_Help8.Text = "?"
        Me.btn_Help8.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(150, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(97, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "PAGE LAYOUT:"
        '
        'rad_Size6
        '
        Me.rad_Size6.AutoSize = True
        Me.rad_Size6.Location = New System.Drawing.Point(224, 43)
        Me.rad_Size6.Name = "rad_Size6"
        Me.rad_Size6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rad_Size6.Size = New System.Drawing.Size(71, 17)
        Me.rad_Size6.TabIndex = 20
        Me.rad_Size6.Text = "Mini-Land"
        Me.rad_Size6.UseVisualStyleBackColor = True
        '
        'rad_Size5
        '
        Me.rad_Size5.AutoSize = True
        Me.rad_Size5.Location = New System.Drawing.Point(134, 43)
        Me.rad_Size5.Name = "rad_Size5"
        Me.rad_Size5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rad_Size5.Size = New System.Drawing.Size(66, 17)
        Me.rad_Size5.TabIndex = 19
        Me.rad_Size5.Text = "Mini-Port"
        Me.rad_Size5.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(87, 408)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(163, 20)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Page Layout Example"
        '
        'pic_ImageSize
        '
        Me.pic_ImageSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_ImageSize.Image = Global.ContentCatalogerPROlite.My.Resources.Resources.CCv3_ImageSize1
        Me.pic_ImageSize.Location = New System.Drawing.Point(16, 103)
        Me.pic_ImageSize.Name = "pic_ImageSize"
        Me.pic_ImageSize.Size = New System.Drawing.Size(300, 300)
        Me.pic_ImageSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_ImageSize.TabIndex = 17
        Me.pic_ImageSize.TabStop = False
        '
        'rad_Size4
        '
        Me.rad_Size4.AutoSize = True
        Me.rad_Size4.Location = New System.Drawing.Point(26, 66)
        Me.rad_Size4.Name = "rad_Size4"
        Me.rad_Size4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rad_Size4.Size = New System.Drawing.Size(77, 17)
        Me.rad_Size4.TabIndex = 3
        Me.rad_Size4.Text = "Big Square"
        Me.rad_Size4.UseVisualStyleBackColor = True
        '
        'rad_Size3
        '
        Me.rad_Size3.AutoSize = True
        Me.rad_Size3.Location = New System.Drawing.Point(224, 66)
        Me.rad_Size3.Name = "rad_Size3"
        Me.rad_Size3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rad_Size3.Size = New System.Drawing.Size(78, 17)
        Me.rad_Size3.TabIndex = 2
        Me.rad_Size3.Text = "Landscape"
        Me.rad_Size3.UseVisualStyleBackColor = True
        '
        'rad_Size2
        '
        Me.rad_Size2.AutoSize = True
        Me.rad_Size2.Location = New System.Drawing.Point(134, 66)
        Me.rad_Size2.Name = "rad_Size2"
        Me.rad_Size2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rad_Size2.Size = New System.Drawing.Size(55, 17)
        Me.rad_Size2.TabIndex = 1
        Me.rad_Size2.Text = "Portait"
        Me.rad_Size2.UseVisualStyleBackColor = True
        '
        'rad_Size1
        '
        Me.rad_Size1.AutoSize = True
        Me.rad_Size1.Checked = True
        Me.rad_Size1.Location = New System.Drawing.Point(26, 43)
        Me.rad_Size1.Name = "rad_Size1"
        Me.rad_Size1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rad_Size1.Size = New System.Drawing.Size(87, 17)
        Me.rad_Size1.TabIndex = 0
        Me.rad_Size1.TabStop = True
        Me.rad_Size1.Text = "Small Square"
        Me.rad_Size1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(171, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 16)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "ARRANGEMENT:"
        '
        'btn_Purchase
        '
        Me.btn_Purchase.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.btn_Purchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Purchase.ForeColor = System.Drawing.Color.Firebrick
        Me.btn_Purchase.Location = New System.Drawing.Point(409, 2)
        Me.btn_Purchase.Name = "btn_Purchase"
        Me.btn_Purchase.Size = New System.Drawing.Size(150, 22)
        Me.btn_Purchase.TabIndex = 21
        Me.btn_Purchase.Text = "Purchase FULL Version"
        Me.btn_Purchase.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btn_BackColor)
        Me.Panel3.Controls.Add(Me.chk_ThumbsOverwrite)
        Me.Panel3.Controls.Add(Me.chk_ThumbsAutoCreate)
        Me.Panel3.Location = New System.Drawing.Point(5, 426)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(475, 41)
        Me.Panel3.TabIndex = 23
        '
        'btn_BackColor
        '
        Me.btn_BackColor.BackColor = System.Drawing.Color.Honeydew
        Me.btn_BackColor.Location = New System.Drawing.Point(304, 8)
        Me.btn_BackColor.Name = "btn_BackColor"
        Me.btn_BackColor.Size = New System.Drawing.Size(140, 25)
        Me.btn_BackColor.TabIndex = 13
        Me.btn_BackColor.Text = "Select Background Color"
        Me.btn_BackColor.UseVisualStyleBackColor = False
        '
        'chk_ThumbsOverwrite
        '
        Me.chk_ThumbsOverwrite.AutoSize = True
        Me.chk_ThumbsOverwrite.Checked = True
        Me.chk_ThumbsOverwrite.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ThumbsOverwrite.Location = New System.Drawing.Point(173, 12)
        Me.chk_ThumbsOverwrite.Name = "chk_ThumbsOverwrite"
        Me.chk_ThumbsOverwrite.Size = New System.Drawing.Size(112, 17)
        Me.chk_ThumbsOverwrite.TabIndex = 12
        Me.chk_ThumbsOverwrite.Text = "Overwrite Thumbs"
        Me.chk_ThumbsOverwrite.UseVisualStyleBackColor = True
        '
        'chk_ThumbsAutoCreate
        '
        Me.chk_ThumbsAutoCreate.AutoSize = True
        Me.chk_ThumbsAutoCreate.Location = New System.Drawing.Point(29, 11)
        Me.chk_ThumbsAutoCreate.Name = "chk_ThumbsAutoCreate"
        Me.chk_ThumbsAutoCreate.Size = New System.Drawing.Size(123, 17)
        Me.chk_ThumbsAutoCreate.TabIndex = 11
        Me.chk_ThumbsAutoCreate.Text = "Auto-Create Thumbs"
        Me.chk_ThumbsAutoCreate.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(175, 407)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 16)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "THUMBNAILS:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(173, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(149, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "CATALOG DETAILS:"
        '
        'btn_Help4
        '
        Me.btn_Help4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help4.Location = New System.Drawing.Point(294, 206)
        Me.btn_Help4.Name = "btn_Help4"
        Me.btn_Help4.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help4.TabIndex = 28
        Me.btn_Help4.Text = "?"
        Me.btn_Help4.UseVisualStyleBackColor = False
        '
        'btn_Help5
        '
        Me.btn_Help5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help5.Location = New System.Drawing.Point(150, 327)
        Me.btn_Help5.Name = "btn_Help5"
        Me.btn_Help5.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help5.TabIndex = 29
        Me.btn_Help5.Text = "?"
        Me.btn_Help5.UseVisualStyleBackColor = False
        '
        'btn_Help6
        '
        Me.btn_Help6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help6.Location = New System.Drawing.Point(386, 327)
        Me.btn_Help6.Name = "btn_Help6"
        Me.btn_Help6.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help6.TabIndex = 30
        Me.btn_Help6.Text = "?"
        Me.btn_Help6.UseVisualStyleBackColor = False
        '
        'btn_Help7
        '
        Me.btn_Help7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Help7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help7.Location = New System.Drawing.Point(280, 405)
        Me.btn_Help7.Name = "btn_Help7"
        Me.btn_Help7.Size = New System.Drawing.Size(20, 20)
        Me.btn_Help7.TabIndex = 31
        Me.btn_Help7.Text = "?"
        Me.btn_Help7.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(832, 560)
        Me.Controls.Add(Me.btn_Help7)
        Me.Controls.Add(Me.btn_Help6)
        Me.Controls.Add(Me.btn_Help5)
        Me.Controls.Add(Me.btn_Help4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btn_Purchase)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lbl_Rights)
        Me.Controls.Add(Me.lbl_Copyright)
        Me.Controls.Add(Me.pic_PrinodorHome)
        Me.Controls.Add(Me.panSaveFile)
        Me.Controls.Add(Me.panExt)
        Me.Controls.Add(Me.panFilter)
        Me.Controls.Add(Me.panSort)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.lblCurrentFile)
        Me.Controls.Add(Me.pbProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Content-Cataloger"
        Me.panSort.ResumeLayout(False)
        Me.panSort.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panFilter.ResumeLayout(False)
        Me.panFilter.PerformLayout()
        Me.panExt.ResumeLayout(False)
        Me.panExt.PerformLayout()
        Me.panSaveFile.ResumeLayout(False)
        Me.panSaveFile.PerformLayout()
        CType(Me.pic_PrinodorHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.pic_ImageSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCurrentFile As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnSelectDirectory As System.Windows.Forms.Button
    Friend WithEvents panSort As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radFolder As System.Windows.Forms.RadioButton
    Friend WithEvents radName As System.Windows.Forms.RadioButton
    Friend WithEvents panFilter As System.Windows.Forms.Panel
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents radContains As System.Windows.Forms.RadioButton
    Friend WithEvents radPrefix As System.Windows.Forms.RadioButton
    Friend WithEvents panExt As System.Windows.Forms.Panel
    Friend WithEvents cbTif As System.Windows.Forms.CheckBox
    Friend WithEvents cbGif As System.Windows.Forms.CheckBox
    Friend WithEvents cbPng As System.Windows.Forms.CheckBox
    Friend WithEvents cbJpg As System.Windows.Forms.CheckBox
    Friend WithEvents cbBmp As System.Windows.Forms.CheckBox
    Friend WithEvents cbAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents radFilterDisable As System.Windows.Forms.RadioButton
    Friend WithEvents panSaveFile As System.Windows.Forms.Panel
    Friend WithEvents btnSaveFile As System.Windows.Forms.Button
    Friend WithEvents lblSaveFile As System.Windows.Forms.Label
    Friend WithEvents txtCatalogTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblCatalogTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radOldest As System.Windows.Forms.RadioButton
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents radNewest As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pic_PrinodorHome As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Copyright As System.Windows.Forms.Label
    Friend WithEvents lbl_Rights As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rad_Size4 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Size3 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Size2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Size1 As System.Windows.Forms.RadioButton
    Friend WithEvents pic_ImageSize As System.Windows.Forms.PictureBox
    Friend WithEvents btn_SaveConfig As System.Windows.Forms.Button
    Friend WithEvents btn_LoadConfig As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chk_IncludeOpenFolder As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IncludeFilenames As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chk_IncludeViewImage As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Purchase As System.Windows.Forms.Button
    Friend WithEvents txtStartDirectory As System.Windows.Forms.TextBox
    Friend WithEvents rad_Size6 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Size5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chk_ThumbsAutoCreate As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk_ThumbsOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents btn_BackColor As System.Windows.Forms.Button
    Friend WithEvents chk_ExcDupFnm As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Help1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btn_Help2 As System.Windows.Forms.Button
    Friend WithEvents btn_Help3 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_Help4 As System.Windows.Forms.Button
    Friend WithEvents btn_Help5 As System.Windows.Forms.Button
    Friend WithEvents btn_Help6 As System.Windows.Forms.Button
    Friend WithEvents btn_Help8 As System.Windows.Forms.Button
    Friend WithEvents btn_Help7 As System.Windows.Forms.Button
    Friend WithEvents rad_Size7 As System.Windows.Forms.RadioButton

End Class
