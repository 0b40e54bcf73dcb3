<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.cbDoubbleclick = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnResetLayout = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnSkin3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnSkin2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnSkin1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckButton()
        Me.btnBrowseFilepath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbBackupFolder = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbAutoBackup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SkinCheckSet = New ComponentFactory.Krypton.Toolkit.KryptonCheckSet(Me.components)
        Me.KryptonGroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgFilename = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.BeforeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AfterDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FilenameConversionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LibraryDataSet = New My_Movie_Library.LibraryDataSet()
        Me.lbFileFormats = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PanelAdd = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbAddSinge = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbAddLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbMedia = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.wbAbout = New System.Windows.Forms.WebBrowser()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FilenameConversionTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.FilenameConversionTableAdapter()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lbSettingsMenu = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.Panel0 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Panel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Panel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Panel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbAbout = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Panel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btnUpdateNow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCheck = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbUpdate = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbAutoUpdate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.SkinCheckSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox3.Panel.SuspendLayout()
        Me.KryptonGroupBox3.SuspendLayout()
        CType(Me.dgFilename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilenameConversionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibraryDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAdd.SuspendLayout()
        CType(Me.KryptonGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox4.Panel.SuspendLayout()
        Me.KryptonGroupBox4.SuspendLayout()
        CType(Me.Panel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel0.SuspendLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Panel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbDoubbleclick
        '
        Me.cbDoubbleclick.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDoubbleclick.FormattingEnabled = True
        Me.cbDoubbleclick.Items.AddRange(New Object() {"Nothing", "Play Movie", "Go to IMDB", "Edit Movie"})
        Me.cbDoubbleclick.Location = New System.Drawing.Point(12, 200)
        Me.cbDoubbleclick.Name = "cbDoubbleclick"
        Me.cbDoubbleclick.Size = New System.Drawing.Size(110, 21)
        Me.cbDoubbleclick.TabIndex = 60
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(3, 174)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(245, 20)
        Me.KryptonLabel6.TabIndex = 59
        Me.KryptonLabel6.Values.Text = "What to do when double-clicking  a movie:"
        '
        'btnResetLayout
        '
        Me.btnResetLayout.Location = New System.Drawing.Point(12, 105)
        Me.btnResetLayout.Name = "btnResetLayout"
        Me.btnResetLayout.Size = New System.Drawing.Size(110, 25)
        Me.btnResetLayout.TabIndex = 58
        Me.btnResetLayout.Values.Text = "Reset"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(3, 79)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel3.TabIndex = 57
        Me.KryptonLabel3.Values.Text = "Reset layout:"
        '
        'btnSkin3
        '
        Me.btnSkin3.Location = New System.Drawing.Point(244, 29)
        Me.btnSkin3.Name = "btnSkin3"
        Me.btnSkin3.Size = New System.Drawing.Size(110, 25)
        Me.btnSkin3.TabIndex = 55
        Me.btnSkin3.Values.Text = "System"
        '
        'btnSkin2
        '
        Me.btnSkin2.Location = New System.Drawing.Point(128, 29)
        Me.btnSkin2.Name = "btnSkin2"
        Me.btnSkin2.Size = New System.Drawing.Size(110, 25)
        Me.btnSkin2.TabIndex = 54
        Me.btnSkin2.Values.Text = "Silver"
        '
        'btnSkin1
        '
        Me.btnSkin1.Location = New System.Drawing.Point(12, 29)
        Me.btnSkin1.Name = "btnSkin1"
        Me.btnSkin1.Size = New System.Drawing.Size(110, 25)
        Me.btnSkin1.TabIndex = 52
        Me.btnSkin1.Values.Text = "Blue (default)"
        '
        'btnBrowseFilepath
        '
        Me.btnBrowseFilepath.Location = New System.Drawing.Point(443, 29)
        Me.btnBrowseFilepath.Name = "btnBrowseFilepath"
        Me.btnBrowseFilepath.Size = New System.Drawing.Size(27, 22)
        Me.btnBrowseFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.btnBrowseFilepath.TabIndex = 51
        Me.btnBrowseFilepath.Values.Text = "..."
        '
        'tbBackupFolder
        '
        Me.tbBackupFolder.Location = New System.Drawing.Point(12, 29)
        Me.tbBackupFolder.Name = "tbBackupFolder"
        Me.tbBackupFolder.Size = New System.Drawing.Size(425, 22)
        Me.tbBackupFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbBackupFolder.TabIndex = 50
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(129, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Default backup folder"
        '
        'cbAutoBackup
        '
        Me.cbAutoBackup.Location = New System.Drawing.Point(12, 68)
        Me.cbAutoBackup.Name = "cbAutoBackup"
        Me.cbAutoBackup.Size = New System.Drawing.Size(198, 20)
        Me.cbAutoBackup.TabIndex = 52
        Me.cbAutoBackup.Values.Text = "Automatic backup on shutdown"
        '
        'SkinCheckSet
        '
        Me.SkinCheckSet.CheckButtons.Add(Me.btnSkin1)
        Me.SkinCheckSet.CheckButtons.Add(Me.btnSkin2)
        Me.SkinCheckSet.CheckButtons.Add(Me.btnSkin3)
        '
        'KryptonGroupBox3
        '
        Me.KryptonGroupBox3.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox3.Location = New System.Drawing.Point(4, 3)
        Me.KryptonGroupBox3.Name = "KryptonGroupBox3"
        '
        'KryptonGroupBox3.Panel
        '
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.Button1)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonButton4)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonButton5)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonButton3)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonButton2)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.dgFilename)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.lbFileFormats)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroupBox3.Size = New System.Drawing.Size(484, 228)
        Me.KryptonGroupBox3.TabIndex = 2
        Me.KryptonGroupBox3.Values.Heading = "Add Folder"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 165)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(163, 23)
        Me.Button1.TabIndex = 57
        Me.Button1.Text = "Reset list of removed movies"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(193, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(152, 20)
        Me.KryptonLabel5.TabIndex = 56
        Me.KryptonLabel5.Values.Text = "Filename convert/remove:"
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(202, 62)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(18, 27)
        Me.KryptonButton4.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.KryptonButton4.TabIndex = 55
        Me.KryptonButton4.Values.Text = "-"
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(202, 29)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(18, 27)
        Me.KryptonButton5.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.KryptonButton5.TabIndex = 54
        Me.KryptonButton5.Values.Text = "+"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(12, 62)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(18, 27)
        Me.KryptonButton3.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.KryptonButton3.TabIndex = 53
        Me.KryptonButton3.Values.Text = "-"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(12, 29)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(18, 27)
        Me.KryptonButton2.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.KryptonButton2.TabIndex = 52
        Me.KryptonButton2.Values.Text = "+"
        '
        'dgFilename
        '
        Me.dgFilename.AutoGenerateColumns = False
        Me.dgFilename.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BeforeDataGridViewTextBoxColumn, Me.AfterDataGridViewTextBoxColumn})
        Me.dgFilename.DataSource = Me.FilenameConversionBindingSource
        Me.dgFilename.Location = New System.Drawing.Point(226, 29)
        Me.dgFilename.Name = "dgFilename"
        Me.dgFilename.RowHeadersVisible = False
        Me.dgFilename.Size = New System.Drawing.Size(244, 121)
        Me.dgFilename.TabIndex = 2
        '
        'BeforeDataGridViewTextBoxColumn
        '
        Me.BeforeDataGridViewTextBoxColumn.DataPropertyName = "Before"
        Me.BeforeDataGridViewTextBoxColumn.HeaderText = "Convert From"
        Me.BeforeDataGridViewTextBoxColumn.Name = "BeforeDataGridViewTextBoxColumn"
        Me.BeforeDataGridViewTextBoxColumn.Width = 112
        '
        'AfterDataGridViewTextBoxColumn
        '
        Me.AfterDataGridViewTextBoxColumn.DataPropertyName = "After"
        Me.AfterDataGridViewTextBoxColumn.HeaderText = "Convert To"
        Me.AfterDataGridViewTextBoxColumn.Name = "AfterDataGridViewTextBoxColumn"
        Me.AfterDataGridViewTextBoxColumn.Width = 112
        '
        'FilenameConversionBindingSource
        '
        Me.FilenameConversionBindingSource.DataMember = "FilenameConversion"
        Me.FilenameConversionBindingSource.DataSource = Me.LibraryDataSet
        '
        'LibraryDataSet
        '
        Me.LibraryDataSet.DataSetName = "LibraryDataSet"
        Me.LibraryDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lbFileFormats
        '
        Me.lbFileFormats.Location = New System.Drawing.Point(36, 29)
        Me.lbFileFormats.Name = "lbFileFormats"
        Me.lbFileFormats.Size = New System.Drawing.Size(139, 121)
        Me.lbFileFormats.TabIndex = 1
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(108, 20)
        Me.KryptonLabel4.TabIndex = 0
        Me.KryptonLabel4.Values.Text = "Movie fileformats:"
        '
        'PanelAdd
        '
        Me.PanelAdd.Controls.Add(Me.KryptonButton7)
        Me.PanelAdd.Controls.Add(Me.KryptonButton1)
        Me.PanelAdd.Controls.Add(Me.tbAddSinge)
        Me.PanelAdd.Controls.Add(Me.lbAddLabel)
        Me.PanelAdd.Location = New System.Drawing.Point(312, 135)
        Me.PanelAdd.Name = "PanelAdd"
        Me.PanelAdd.Size = New System.Drawing.Size(230, 113)
        Me.PanelAdd.TabIndex = 11
        Me.PanelAdd.Visible = False
        '
        'KryptonButton7
        '
        Me.KryptonButton7.Location = New System.Drawing.Point(116, 76)
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.Size = New System.Drawing.Size(68, 25)
        Me.KryptonButton7.TabIndex = 3
        Me.KryptonButton7.Values.Text = "Cancel"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(42, 76)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(68, 25)
        Me.KryptonButton1.TabIndex = 2
        Me.KryptonButton1.Values.Text = "OK"
        '
        'tbAddSinge
        '
        Me.tbAddSinge.Location = New System.Drawing.Point(14, 39)
        Me.tbAddSinge.Name = "tbAddSinge"
        Me.tbAddSinge.Size = New System.Drawing.Size(200, 20)
        Me.tbAddSinge.TabIndex = 1
        '
        'lbAddLabel
        '
        Me.lbAddLabel.Location = New System.Drawing.Point(14, 13)
        Me.lbAddLabel.Name = "lbAddLabel"
        Me.lbAddLabel.Size = New System.Drawing.Size(89, 20)
        Me.lbAddLabel.TabIndex = 0
        Me.lbAddLabel.Values.Text = "KryptonLabel8"
        '
        'KryptonGroupBox4
        '
        Me.KryptonGroupBox4.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox4.Location = New System.Drawing.Point(4, 237)
        Me.KryptonGroupBox4.Name = "KryptonGroupBox4"
        '
        'KryptonGroupBox4.Panel
        '
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonButton6)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonButton8)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonButton9)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.lbMedia)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroupBox4.Size = New System.Drawing.Size(191, 194)
        Me.KryptonGroupBox4.TabIndex = 3
        Me.KryptonGroupBox4.Values.Heading = "Media"
        '
        'KryptonButton6
        '
        Me.KryptonButton6.Location = New System.Drawing.Point(13, 134)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.Size = New System.Drawing.Size(162, 25)
        Me.KryptonButton6.TabIndex = 54
        Me.KryptonButton6.Values.Text = "Set as deafault for new files"
        '
        'KryptonButton8
        '
        Me.KryptonButton8.Location = New System.Drawing.Point(12, 62)
        Me.KryptonButton8.Name = "KryptonButton8"
        Me.KryptonButton8.Size = New System.Drawing.Size(18, 27)
        Me.KryptonButton8.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.KryptonButton8.TabIndex = 53
        Me.KryptonButton8.Values.Text = "-"
        '
        'KryptonButton9
        '
        Me.KryptonButton9.Location = New System.Drawing.Point(12, 29)
        Me.KryptonButton9.Name = "KryptonButton9"
        Me.KryptonButton9.Size = New System.Drawing.Size(18, 27)
        Me.KryptonButton9.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.KryptonButton9.TabIndex = 52
        Me.KryptonButton9.Values.Text = "+"
        '
        'lbMedia
        '
        Me.lbMedia.Location = New System.Drawing.Point(36, 29)
        Me.lbMedia.Name = "lbMedia"
        Me.lbMedia.Size = New System.Drawing.Size(139, 99)
        Me.lbMedia.TabIndex = 1
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel7.TabIndex = 0
        Me.KryptonLabel7.Values.Text = "Media:"
        '
        'wbAbout
        '
        Me.wbAbout.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.wbAbout.Location = New System.Drawing.Point(0, 74)
        Me.wbAbout.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbAbout.Name = "wbAbout"
        Me.wbAbout.Size = New System.Drawing.Size(491, 360)
        Me.wbAbout.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(0, 1046)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterMiddle
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Values.Text = "Cancel"
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddMovie.Location = New System.Drawing.Point(1851, 1046)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.RightMiddle
        Me.btnAddMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddMovie.TabIndex = 10
        Me.btnAddMovie.Values.Text = "Save"
        '
        'FilenameConversionTableAdapter
        '
        Me.FilenameConversionTableAdapter.ClearBeforeFill = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select the default backup folder"
        '
        'lbSettingsMenu
        '
        Me.lbSettingsMenu.Items.AddRange(New Object() {"Design and Layout", "Backup and Restore", "Other", "Update", "About"})
        Me.lbSettingsMenu.Location = New System.Drawing.Point(1, 1)
        Me.lbSettingsMenu.Name = "lbSettingsMenu"
        Me.lbSettingsMenu.Size = New System.Drawing.Size(171, 434)
        Me.lbSettingsMenu.TabIndex = 11
        '
        'Panel0
        '
        Me.Panel0.Controls.Add(Me.cbDoubbleclick)
        Me.Panel0.Controls.Add(Me.KryptonLabel6)
        Me.Panel0.Controls.Add(Me.KryptonLabel3)
        Me.Panel0.Controls.Add(Me.btnSkin3)
        Me.Panel0.Controls.Add(Me.btnResetLayout)
        Me.Panel0.Controls.Add(Me.btnSkin2)
        Me.Panel0.Controls.Add(Me.KryptonLabel2)
        Me.Panel0.Controls.Add(Me.btnSkin1)
        Me.Panel0.Location = New System.Drawing.Point(178, 1)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(491, 434)
        Me.Panel0.TabIndex = 12
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel2.TabIndex = 53
        Me.KryptonLabel2.Values.Text = "Select a skin:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbAutoBackup)
        Me.Panel1.Controls.Add(Me.KryptonLabel1)
        Me.Panel1.Controls.Add(Me.btnBrowseFilepath)
        Me.Panel1.Controls.Add(Me.tbBackupFolder)
        Me.Panel1.Location = New System.Drawing.Point(675, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(491, 434)
        Me.Panel1.TabIndex = 13
        Me.Panel1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.KryptonGroupBox3)
        Me.Panel2.Controls.Add(Me.KryptonGroupBox4)
        Me.Panel2.Location = New System.Drawing.Point(1172, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(491, 434)
        Me.Panel2.TabIndex = 14
        Me.Panel2.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.lbAbout)
        Me.Panel4.Controls.Add(Me.wbAbout)
        Me.Panel4.Location = New System.Drawing.Point(675, 441)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(491, 434)
        Me.Panel4.TabIndex = 15
        Me.Panel4.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.btn_donateCC_LG
        Me.PictureBox1.Location = New System.Drawing.Point(348, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(140, 56)
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'lbAbout
        '
        Me.lbAbout.Location = New System.Drawing.Point(3, 3)
        Me.lbAbout.Name = "lbAbout"
        Me.lbAbout.Size = New System.Drawing.Size(44, 20)
        Me.lbAbout.TabIndex = 54
        Me.lbAbout.Values.Text = "About"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnUpdateNow)
        Me.Panel3.Controls.Add(Me.btnCheck)
        Me.Panel3.Controls.Add(Me.lbUpdate)
        Me.Panel3.Controls.Add(Me.cbAutoUpdate)
        Me.Panel3.Location = New System.Drawing.Point(178, 442)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(491, 434)
        Me.Panel3.TabIndex = 16
        '
        'btnUpdateNow
        '
        Me.btnUpdateNow.Enabled = False
        Me.btnUpdateNow.Location = New System.Drawing.Point(128, 43)
        Me.btnUpdateNow.Name = "btnUpdateNow"
        Me.btnUpdateNow.Size = New System.Drawing.Size(110, 25)
        Me.btnUpdateNow.TabIndex = 3
        Me.btnUpdateNow.Values.Text = "Update now"
        '
        'btnCheck
        '
        Me.btnCheck.Location = New System.Drawing.Point(12, 43)
        Me.btnCheck.Name = "btnCheck"
        Me.btnCheck.Size = New System.Drawing.Size(110, 25)
        Me.btnCheck.TabIndex = 2
        Me.btnCheck.Values.Text = "Check for update"
        '
        'lbUpdate
        '
        Me.lbUpdate.Location = New System.Drawing.Point(4, 1)
        Me.lbUpdate.Name = "lbUpdate"
        Me.lbUpdate.Size = New System.Drawing.Size(89, 20)
        Me.lbUpdate.TabIndex = 1
        Me.lbUpdate.Values.Text = "KryptonLabel8"
        '
        'cbAutoUpdate
        '
        Me.cbAutoUpdate.Location = New System.Drawing.Point(3, 86)
        Me.cbAutoUpdate.Name = "cbAutoUpdate"
        Me.cbAutoUpdate.Size = New System.Drawing.Size(258, 20)
        Me.cbAutoUpdate.TabIndex = 0
        Me.cbAutoUpdate.Values.Text = "Automatically check for updates on startup"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "251A80E727C546A3D880CB52BC4888FA"
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(1930, 1086)
        Me.Controls.Add(Me.PanelAdd)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel0)
        Me.Controls.Add(Me.lbSettingsMenu)
        Me.Controls.Add(Me.btnAddMovie)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Settings"
        Me.Text = "Settings"
        CType(Me.SkinCheckSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox3.Panel.ResumeLayout(False)
        Me.KryptonGroupBox3.Panel.PerformLayout()
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox3.ResumeLayout(False)
        CType(Me.dgFilename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilenameConversionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibraryDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAdd.ResumeLayout(False)
        Me.PanelAdd.PerformLayout()
        Me.KryptonGroupBox4.Panel.ResumeLayout(False)
        Me.KryptonGroupBox4.Panel.PerformLayout()
        CType(Me.KryptonGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox4.ResumeLayout(False)
        CType(Me.Panel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel0.ResumeLayout(False)
        Me.Panel0.PerformLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.Panel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Panel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnSkin3 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnSkin2 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnSkin1 As ComponentFactory.Krypton.Toolkit.KryptonCheckButton
    Friend WithEvents btnBrowseFilepath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbBackupFolder As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents SkinCheckSet As ComponentFactory.Krypton.Toolkit.KryptonCheckSet
    Friend WithEvents btnResetLayout As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbAutoBackup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents dgFilename As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents lbFileFormats As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonGroupBox4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonButton8 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton9 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbMedia As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnAddMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LibraryDataSet As My_Movie_Library.LibraryDataSet
    Friend WithEvents FilenameConversionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FilenameConversionTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.FilenameConversionTableAdapter
    Friend WithEvents BeforeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AfterDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PanelAdd As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbAddSinge As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbAddLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents wbAbout As System.Windows.Forms.WebBrowser
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbDoubbleclick As System.Windows.Forms.ComboBox
    Friend WithEvents lbSettingsMenu As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents Panel0 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Panel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Panel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lbAbout As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents btnUpdateNow As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCheck As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbUpdate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbAutoUpdate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
End Class
