Partial Class Main
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.btnEditMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSettings = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnAddFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.dgMovieList = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReleaseYearDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GenreDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RatingDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActorsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DirectorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MediaDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMDBIDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FilepathDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotesDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LocationDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DurationDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AddedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LastPlayedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimesPlayedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MoviesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LibraryDataSet = New My_Movie_Library.LibraryDataSet()
        Me.GroupListOfMovies = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ContextShowHide = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tbNotes = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbPlot = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbLocation = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbMedia = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbDirector = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbR10 = New System.Windows.Forms.PictureBox()
        Me.pbR9 = New System.Windows.Forms.PictureBox()
        Me.pbR8 = New System.Windows.Forms.PictureBox()
        Me.pbR7 = New System.Windows.Forms.PictureBox()
        Me.pbR6 = New System.Windows.Forms.PictureBox()
        Me.pbR5 = New System.Windows.Forms.PictureBox()
        Me.pbR4 = New System.Windows.Forms.PictureBox()
        Me.pbR3 = New System.Windows.Forms.PictureBox()
        Me.pbR2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbGenre = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pbR1 = New System.Windows.Forms.PictureBox()
        Me.lbRating = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbName = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbActor = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnBackup = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnRestore = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnPlayMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnIMDB = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnSearch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupSearch = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.cbSearchMedia = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbSearchDirector = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbSearchYearFrom = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cbSearchYearTo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbSearchActor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbSearchGenre2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbSearchGenre1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbSearchName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.IDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReleaseYearDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GenreDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlotDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RatingDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActorsDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DirectorDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IMDBIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FilepathDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoverDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MediaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotesDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LocationDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.TableAdapterManager = New My_Movie_Library.LibraryDataSetTableAdapters.TableAdapterManager()
        Me.FilenameConversionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FilenameConversionTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.FilenameConversionTableAdapter()
        Me.SettingsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SettingsTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.SettingsTableAdapter()
        Me.ContextTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.UpdateMovieInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportMoviesFromFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMoviesToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteUnusedCoverImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KryptonDropButton1 = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.MoviesTableAdapter = New My_Movie_Library.LibraryDataSetTableAdapters.MoviesTableAdapter()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        CType(Me.dgMovieList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoviesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LibraryDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupListOfMovies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupListOfMovies.Panel.SuspendLayout()
        Me.GroupListOfMovies.SuspendLayout()
        Me.ContextShowHide.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.pbR10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupSearch.Panel.SuspendLayout()
        Me.GroupSearch.SuspendLayout()
        CType(Me.cbSearchMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchYearFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchYearTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchGenre2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSearchGenre1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilenameConversionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextTools.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Location = New System.Drawing.Point(0, 0)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(80, 80)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.add
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnAddMovie.TabIndex = 0
        Me.btnAddMovie.Values.Text = "Add Movie"
        '
        'btnEditMovie
        '
        Me.btnEditMovie.Enabled = False
        Me.btnEditMovie.Location = New System.Drawing.Point(417, 0)
        Me.btnEditMovie.Name = "btnEditMovie"
        Me.btnEditMovie.Size = New System.Drawing.Size(80, 80)
        Me.btnEditMovie.StateCommon.Back.Image = My.Resources.Resources.edit
        Me.btnEditMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnEditMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnEditMovie.TabIndex = 1
        Me.btnEditMovie.Values.Text = "Edit Movie"
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(498, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 80)
        Me.btnDelete.StateCommon.Back.Image = My.Resources.Resources.del
        Me.btnDelete.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnDelete.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Values.Text = "Delete"
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(591, 0)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(80, 80)
        Me.btnSettings.StateCommon.Back.Image = My.Resources.Resources.settings
        Me.btnSettings.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnSettings.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnSettings.TabIndex = 3
        Me.btnSettings.Values.Text = "Settings"
        '
        'btnAddFolder
        '
        Me.btnAddFolder.Location = New System.Drawing.Point(81, 0)
        Me.btnAddFolder.Name = "btnAddFolder"
        Me.btnAddFolder.Size = New System.Drawing.Size(80, 80)
        Me.btnAddFolder.StateCommon.Back.Image = My.Resources.Resources.addfolder
        Me.btnAddFolder.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnAddFolder.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnAddFolder.TabIndex = 4
        Me.btnAddFolder.Values.Text = "Add Folder"
        '
        'dgMovieList
        '
        Me.dgMovieList.AllowUserToAddRows = False
        Me.dgMovieList.AllowUserToDeleteRows = False
        Me.dgMovieList.AllowUserToOrderColumns = True
        Me.dgMovieList.AllowUserToResizeRows = False
        Me.dgMovieList.AutoGenerateColumns = False
        Me.dgMovieList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.NameDataGridViewTextBoxColumn, Me.ReleaseYearDataGridViewTextBoxColumn, Me.GenreDataGridViewTextBoxColumn, Me.RatingDataGridViewTextBoxColumn, Me.ActorsDataGridViewTextBoxColumn, Me.DirectorDataGridViewTextBoxColumn, Me.MediaDataGridViewTextBoxColumn1, Me.IMDBIDDataGridViewTextBoxColumn1, Me.FilepathDataGridViewTextBoxColumn1, Me.NotesDataGridViewTextBoxColumn1, Me.LocationDataGridViewTextBoxColumn1, Me.DurationDataGridViewTextBoxColumn, Me.AddedDataGridViewTextBoxColumn, Me.LastPlayedDataGridViewTextBoxColumn, Me.TimesPlayedDataGridViewTextBoxColumn})
        Me.dgMovieList.DataSource = Me.MoviesBindingSource
        Me.dgMovieList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMovieList.Location = New System.Drawing.Point(0, 0)
        Me.dgMovieList.Name = "dgMovieList"
        Me.dgMovieList.ReadOnly = True
        Me.dgMovieList.RowHeadersVisible = False
        Me.dgMovieList.Size = New System.Drawing.Size(912, 287)
        Me.dgMovieList.StateCommon.Background.Color1 = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgMovieList.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundList
        Me.dgMovieList.TabIndex = 5
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDDataGridViewTextBoxColumn.Width = 60
        '
        'NameDataGridViewTextBoxColumn
        '
        Me.NameDataGridViewTextBoxColumn.DataPropertyName = "Name"
        Me.NameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn.Name = "NameDataGridViewTextBoxColumn"
        Me.NameDataGridViewTextBoxColumn.ReadOnly = True
        Me.NameDataGridViewTextBoxColumn.Width = 200
        '
        'ReleaseYearDataGridViewTextBoxColumn
        '
        Me.ReleaseYearDataGridViewTextBoxColumn.DataPropertyName = "Release Year"
        Me.ReleaseYearDataGridViewTextBoxColumn.HeaderText = "Release Year"
        Me.ReleaseYearDataGridViewTextBoxColumn.Name = "ReleaseYearDataGridViewTextBoxColumn"
        Me.ReleaseYearDataGridViewTextBoxColumn.ReadOnly = True
        Me.ReleaseYearDataGridViewTextBoxColumn.Width = 80
        '
        'GenreDataGridViewTextBoxColumn
        '
        Me.GenreDataGridViewTextBoxColumn.DataPropertyName = "Genre"
        Me.GenreDataGridViewTextBoxColumn.HeaderText = "Genre"
        Me.GenreDataGridViewTextBoxColumn.Name = "GenreDataGridViewTextBoxColumn"
        Me.GenreDataGridViewTextBoxColumn.ReadOnly = True
        Me.GenreDataGridViewTextBoxColumn.Width = 150
        '
        'RatingDataGridViewTextBoxColumn
        '
        Me.RatingDataGridViewTextBoxColumn.DataPropertyName = "Rating"
        Me.RatingDataGridViewTextBoxColumn.HeaderText = "Rating"
        Me.RatingDataGridViewTextBoxColumn.Name = "RatingDataGridViewTextBoxColumn"
        Me.RatingDataGridViewTextBoxColumn.ReadOnly = True
        Me.RatingDataGridViewTextBoxColumn.Width = 80
        '
        'ActorsDataGridViewTextBoxColumn
        '
        Me.ActorsDataGridViewTextBoxColumn.DataPropertyName = "Actors"
        Me.ActorsDataGridViewTextBoxColumn.HeaderText = "Actors"
        Me.ActorsDataGridViewTextBoxColumn.Name = "ActorsDataGridViewTextBoxColumn"
        Me.ActorsDataGridViewTextBoxColumn.ReadOnly = True
        Me.ActorsDataGridViewTextBoxColumn.Width = 200
        '
        'DirectorDataGridViewTextBoxColumn
        '
        Me.DirectorDataGridViewTextBoxColumn.DataPropertyName = "Director"
        Me.DirectorDataGridViewTextBoxColumn.HeaderText = "Director"
        Me.DirectorDataGridViewTextBoxColumn.Name = "DirectorDataGridViewTextBoxColumn"
        Me.DirectorDataGridViewTextBoxColumn.ReadOnly = True
        Me.DirectorDataGridViewTextBoxColumn.Width = 120
        '
        'MediaDataGridViewTextBoxColumn1
        '
        Me.MediaDataGridViewTextBoxColumn1.DataPropertyName = "Media"
        Me.MediaDataGridViewTextBoxColumn1.HeaderText = "Media"
        Me.MediaDataGridViewTextBoxColumn1.Name = "MediaDataGridViewTextBoxColumn1"
        Me.MediaDataGridViewTextBoxColumn1.ReadOnly = True
        Me.MediaDataGridViewTextBoxColumn1.Visible = False
        Me.MediaDataGridViewTextBoxColumn1.Width = 80
        '
        'IMDBIDDataGridViewTextBoxColumn1
        '
        Me.IMDBIDDataGridViewTextBoxColumn1.DataPropertyName = "IMDB ID"
        Me.IMDBIDDataGridViewTextBoxColumn1.HeaderText = "IMDB ID"
        Me.IMDBIDDataGridViewTextBoxColumn1.Name = "IMDBIDDataGridViewTextBoxColumn1"
        Me.IMDBIDDataGridViewTextBoxColumn1.ReadOnly = True
        Me.IMDBIDDataGridViewTextBoxColumn1.Visible = False
        Me.IMDBIDDataGridViewTextBoxColumn1.Width = 70
        '
        'FilepathDataGridViewTextBoxColumn1
        '
        Me.FilepathDataGridViewTextBoxColumn1.DataPropertyName = "Filepath"
        Me.FilepathDataGridViewTextBoxColumn1.HeaderText = "Filepath"
        Me.FilepathDataGridViewTextBoxColumn1.Name = "FilepathDataGridViewTextBoxColumn1"
        Me.FilepathDataGridViewTextBoxColumn1.ReadOnly = True
        Me.FilepathDataGridViewTextBoxColumn1.Visible = False
        Me.FilepathDataGridViewTextBoxColumn1.Width = 200
        '
        'NotesDataGridViewTextBoxColumn1
        '
        Me.NotesDataGridViewTextBoxColumn1.DataPropertyName = "Notes"
        Me.NotesDataGridViewTextBoxColumn1.HeaderText = "Notes"
        Me.NotesDataGridViewTextBoxColumn1.Name = "NotesDataGridViewTextBoxColumn1"
        Me.NotesDataGridViewTextBoxColumn1.ReadOnly = True
        Me.NotesDataGridViewTextBoxColumn1.Visible = False
        Me.NotesDataGridViewTextBoxColumn1.Width = 200
        '
        'LocationDataGridViewTextBoxColumn1
        '
        Me.LocationDataGridViewTextBoxColumn1.DataPropertyName = "Location"
        Me.LocationDataGridViewTextBoxColumn1.HeaderText = "Location"
        Me.LocationDataGridViewTextBoxColumn1.Name = "LocationDataGridViewTextBoxColumn1"
        Me.LocationDataGridViewTextBoxColumn1.ReadOnly = True
        Me.LocationDataGridViewTextBoxColumn1.Visible = False
        '
        'DurationDataGridViewTextBoxColumn
        '
        Me.DurationDataGridViewTextBoxColumn.DataPropertyName = "Duration"
        Me.DurationDataGridViewTextBoxColumn.HeaderText = "Duration"
        Me.DurationDataGridViewTextBoxColumn.Name = "DurationDataGridViewTextBoxColumn"
        Me.DurationDataGridViewTextBoxColumn.ReadOnly = True
        Me.DurationDataGridViewTextBoxColumn.Visible = False
        Me.DurationDataGridViewTextBoxColumn.Width = 60
        '
        'AddedDataGridViewTextBoxColumn
        '
        Me.AddedDataGridViewTextBoxColumn.DataPropertyName = "Added"
        Me.AddedDataGridViewTextBoxColumn.HeaderText = "Added"
        Me.AddedDataGridViewTextBoxColumn.Name = "AddedDataGridViewTextBoxColumn"
        Me.AddedDataGridViewTextBoxColumn.ReadOnly = True
        Me.AddedDataGridViewTextBoxColumn.Visible = False
        Me.AddedDataGridViewTextBoxColumn.Width = 70
        '
        'LastPlayedDataGridViewTextBoxColumn
        '
        Me.LastPlayedDataGridViewTextBoxColumn.DataPropertyName = "LastPlayed"
        Me.LastPlayedDataGridViewTextBoxColumn.HeaderText = "Last Played"
        Me.LastPlayedDataGridViewTextBoxColumn.Name = "LastPlayedDataGridViewTextBoxColumn"
        Me.LastPlayedDataGridViewTextBoxColumn.ReadOnly = True
        Me.LastPlayedDataGridViewTextBoxColumn.Visible = False
        Me.LastPlayedDataGridViewTextBoxColumn.Width = 70
        '
        'TimesPlayedDataGridViewTextBoxColumn
        '
        Me.TimesPlayedDataGridViewTextBoxColumn.DataPropertyName = "TimesPlayed"
        Me.TimesPlayedDataGridViewTextBoxColumn.HeaderText = "Times Played"
        Me.TimesPlayedDataGridViewTextBoxColumn.Name = "TimesPlayedDataGridViewTextBoxColumn"
        Me.TimesPlayedDataGridViewTextBoxColumn.ReadOnly = True
        Me.TimesPlayedDataGridViewTextBoxColumn.Visible = False
        Me.TimesPlayedDataGridViewTextBoxColumn.Width = 80
        '
        'MoviesBindingSource
        '
        Me.MoviesBindingSource.DataMember = "Movies"
        Me.MoviesBindingSource.DataSource = Me.LibraryDataSet
        '
        'LibraryDataSet
        '
        Me.LibraryDataSet.DataSetName = "LibraryDataSet"
        Me.LibraryDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupListOfMovies
        '
        Me.GroupListOfMovies.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupListOfMovies.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1})
        Me.GroupListOfMovies.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupListOfMovies.HeaderStyleSecondary = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.GroupListOfMovies.HeaderVisibleSecondary = False
        Me.GroupListOfMovies.Location = New System.Drawing.Point(0, 87)
        Me.GroupListOfMovies.Name = "GroupListOfMovies"
        '
        'GroupListOfMovies.Panel
        '
        Me.GroupListOfMovies.Panel.Controls.Add(Me.dgMovieList)
        Me.GroupListOfMovies.Panel.Tag = ""
        Me.GroupListOfMovies.Size = New System.Drawing.Size(914, 316)
        Me.GroupListOfMovies.TabIndex = 6
        Me.GroupListOfMovies.ValuesPrimary.Heading = "List of Movies"
        Me.GroupListOfMovies.ValuesPrimary.Image = My.Resources.Resources.video_16
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.ContextMenuStrip = Me.ContextShowHide
        Me.ButtonSpecHeaderGroup1.Text = "Show/Hide Columns"
        Me.ButtonSpecHeaderGroup1.UniqueName = "A6B60F384B624E4D83BB084BDAAFAE13"
        '
        'ContextShowHide
        '
        Me.ContextShowHide.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextShowHide.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextShowHide.Name = "ContextShowHide"
        Me.ContextShowHide.Size = New System.Drawing.Size(103, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripMenuItem1.Text = "Error!"
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(0, 408)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.tbNotes)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.tbPlot)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbLocation)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbMedia)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbDirector)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR10)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR9)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR8)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR7)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR6)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR4)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbGenre)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.pbR1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbRating)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbName)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lbActor)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox4)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox6)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox7)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox8)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox9)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox10)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox11)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(915, 244)
        Me.KryptonHeaderGroup2.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientInactiveCaption
        Me.KryptonHeaderGroup2.StateCommon.HeaderPrimary.Back.Image = My.Resources.Resources.downarrow1
        Me.KryptonHeaderGroup2.StateCommon.HeaderPrimary.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.TopLeft
        Me.KryptonHeaderGroup2.TabIndex = 7
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Movie Details"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = My.Resources.Resources.document_16
        '
        'tbNotes
        '
        Me.tbNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNotes.Location = New System.Drawing.Point(606, 150)
        Me.tbNotes.Multiline = True
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.ReadOnly = True
        Me.tbNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbNotes.Size = New System.Drawing.Size(296, 60)
        Me.tbNotes.StateCommon.Back.Color1 = System.Drawing.SystemColors.InactiveCaption
        Me.tbNotes.TabIndex = 27
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(595, 125)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel11.TabIndex = 26
        Me.KryptonLabel11.Values.Text = "Notes"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(595, 33)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel10.TabIndex = 25
        Me.KryptonLabel10.Values.Text = "Movie Plot"
        '
        'tbPlot
        '
        Me.tbPlot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPlot.Location = New System.Drawing.Point(606, 59)
        Me.tbPlot.Multiline = True
        Me.tbPlot.Name = "tbPlot"
        Me.tbPlot.ReadOnly = True
        Me.tbPlot.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbPlot.Size = New System.Drawing.Size(296, 60)
        Me.tbPlot.StateCommon.Back.Color1 = System.Drawing.SystemColors.InactiveCaption
        Me.tbPlot.TabIndex = 24
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(168, 183)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel9.TabIndex = 22
        Me.KryptonLabel9.Values.Text = "Location"
        '
        'lbLocation
        '
        Me.lbLocation.Location = New System.Drawing.Point(233, 182)
        Me.lbLocation.MaximumSize = New System.Drawing.Size(350, 0)
        Me.lbLocation.MinimumSize = New System.Drawing.Size(100, 15)
        Me.lbLocation.Name = "lbLocation"
        Me.lbLocation.Size = New System.Drawing.Size(100, 15)
        Me.lbLocation.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.lbLocation.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLocation.TabIndex = 23
        Me.lbLocation.Values.Text = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(168, 157)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel4.TabIndex = 20
        Me.KryptonLabel4.Values.Text = "Media"
        '
        'lbMedia
        '
        Me.lbMedia.Location = New System.Drawing.Point(233, 156)
        Me.lbMedia.MaximumSize = New System.Drawing.Size(350, 0)
        Me.lbMedia.MinimumSize = New System.Drawing.Size(100, 15)
        Me.lbMedia.Name = "lbMedia"
        Me.lbMedia.Size = New System.Drawing.Size(100, 15)
        Me.lbMedia.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.lbMedia.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMedia.TabIndex = 21
        Me.lbMedia.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(168, 132)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel2.TabIndex = 18
        Me.KryptonLabel2.Values.Text = "Director"
        '
        'lbDirector
        '
        Me.lbDirector.Location = New System.Drawing.Point(233, 130)
        Me.lbDirector.MaximumSize = New System.Drawing.Size(350, 0)
        Me.lbDirector.MinimumSize = New System.Drawing.Size(100, 15)
        Me.lbDirector.Name = "lbDirector"
        Me.lbDirector.Size = New System.Drawing.Size(100, 15)
        Me.lbDirector.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.lbDirector.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDirector.TabIndex = 19
        Me.lbDirector.Values.Text = ""
        '
        'pbR10
        '
        Me.pbR10.BackColor = System.Drawing.Color.Transparent
        Me.pbR10.Location = New System.Drawing.Point(321, 39)
        Me.pbR10.Name = "pbR10"
        Me.pbR10.Size = New System.Drawing.Size(15, 16)
        Me.pbR10.TabIndex = 17
        Me.pbR10.TabStop = False
        '
        'pbR9
        '
        Me.pbR9.BackColor = System.Drawing.Color.Transparent
        Me.pbR9.Location = New System.Drawing.Point(304, 39)
        Me.pbR9.Name = "pbR9"
        Me.pbR9.Size = New System.Drawing.Size(15, 16)
        Me.pbR9.TabIndex = 16
        Me.pbR9.TabStop = False
        '
        'pbR8
        '
        Me.pbR8.BackColor = System.Drawing.Color.Transparent
        Me.pbR8.Location = New System.Drawing.Point(287, 39)
        Me.pbR8.Name = "pbR8"
        Me.pbR8.Size = New System.Drawing.Size(15, 16)
        Me.pbR8.TabIndex = 15
        Me.pbR8.TabStop = False
        '
        'pbR7
        '
        Me.pbR7.BackColor = System.Drawing.Color.Transparent
        Me.pbR7.Location = New System.Drawing.Point(270, 39)
        Me.pbR7.Name = "pbR7"
        Me.pbR7.Size = New System.Drawing.Size(15, 16)
        Me.pbR7.TabIndex = 14
        Me.pbR7.TabStop = False
        '
        'pbR6
        '
        Me.pbR6.BackColor = System.Drawing.Color.Transparent
        Me.pbR6.Location = New System.Drawing.Point(253, 39)
        Me.pbR6.Name = "pbR6"
        Me.pbR6.Size = New System.Drawing.Size(15, 16)
        Me.pbR6.TabIndex = 13
        Me.pbR6.TabStop = False
        '
        'pbR5
        '
        Me.pbR5.BackColor = System.Drawing.Color.Transparent
        Me.pbR5.Location = New System.Drawing.Point(236, 39)
        Me.pbR5.Name = "pbR5"
        Me.pbR5.Size = New System.Drawing.Size(15, 16)
        Me.pbR5.TabIndex = 12
        Me.pbR5.TabStop = False
        '
        'pbR4
        '
        Me.pbR4.BackColor = System.Drawing.Color.Transparent
        Me.pbR4.Location = New System.Drawing.Point(219, 39)
        Me.pbR4.Name = "pbR4"
        Me.pbR4.Size = New System.Drawing.Size(15, 16)
        Me.pbR4.TabIndex = 11
        Me.pbR4.TabStop = False
        '
        'pbR3
        '
        Me.pbR3.BackColor = System.Drawing.Color.Transparent
        Me.pbR3.Location = New System.Drawing.Point(202, 39)
        Me.pbR3.Name = "pbR3"
        Me.pbR3.Size = New System.Drawing.Size(15, 16)
        Me.pbR3.TabIndex = 10
        Me.pbR3.TabStop = False
        '
        'pbR2
        '
        Me.pbR2.BackColor = System.Drawing.Color.Transparent
        Me.pbR2.Location = New System.Drawing.Point(185, 39)
        Me.pbR2.Name = "pbR2"
        Me.pbR2.Size = New System.Drawing.Size(15, 16)
        Me.pbR2.TabIndex = 9
        Me.pbR2.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(168, 80)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel1.TabIndex = 7
        Me.KryptonLabel1.Values.Text = "Genre"
        '
        'lbGenre
        '
        Me.lbGenre.Location = New System.Drawing.Point(233, 79)
        Me.lbGenre.MaximumSize = New System.Drawing.Size(350, 0)
        Me.lbGenre.MinimumSize = New System.Drawing.Size(100, 15)
        Me.lbGenre.Name = "lbGenre"
        Me.lbGenre.Size = New System.Drawing.Size(100, 15)
        Me.lbGenre.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.lbGenre.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbGenre.TabIndex = 8
        Me.lbGenre.Values.Text = ""
        '
        'pbR1
        '
        Me.pbR1.BackColor = System.Drawing.Color.Transparent
        Me.pbR1.Location = New System.Drawing.Point(168, 39)
        Me.pbR1.Name = "pbR1"
        Me.pbR1.Size = New System.Drawing.Size(15, 16)
        Me.pbR1.TabIndex = 6
        Me.pbR1.TabStop = False
        '
        'lbRating
        '
        Me.lbRating.Location = New System.Drawing.Point(346, 37)
        Me.lbRating.Name = "lbRating"
        Me.lbRating.Size = New System.Drawing.Size(0, 2)
        Me.lbRating.StateCommon.Padding = New System.Windows.Forms.Padding(-2, -1, -2, -1)
        Me.lbRating.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.lbRating.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRating.TabIndex = 5
        Me.lbRating.Values.Text = ""
        '
        'lbName
        '
        Me.lbName.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lbName.Location = New System.Drawing.Point(158, 7)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(6, 2)
        Me.lbName.TabIndex = 1
        Me.lbName.Values.Text = ""
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(147, 215)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.KryptonPanel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PictureBox1.InitialImage = My.Resources.Resources.cover
        Me.PictureBox1.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(139, 207)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(168, 105)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel3.TabIndex = 18
        Me.KryptonLabel3.Values.Text = "Actors"
        '
        'lbActor
        '
        Me.lbActor.Location = New System.Drawing.Point(233, 104)
        Me.lbActor.MaximumSize = New System.Drawing.Size(350, 0)
        Me.lbActor.MinimumSize = New System.Drawing.Size(100, 15)
        Me.lbActor.Name = "lbActor"
        Me.lbActor.Size = New System.Drawing.Size(100, 15)
        Me.lbActor.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.lbActor.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbActor.TabIndex = 19
        Me.lbActor.Values.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Location = New System.Drawing.Point(321, 39)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Location = New System.Drawing.Point(304, 39)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox3.TabIndex = 16
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Location = New System.Drawing.Point(287, 39)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox4.TabIndex = 15
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Location = New System.Drawing.Point(270, 39)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox5.TabIndex = 14
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Location = New System.Drawing.Point(253, 39)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox6.TabIndex = 13
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Location = New System.Drawing.Point(236, 39)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox7.TabIndex = 12
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Location = New System.Drawing.Point(219, 39)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox8.TabIndex = 11
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Location = New System.Drawing.Point(202, 39)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox9.TabIndex = 10
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Location = New System.Drawing.Point(185, 39)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox10.TabIndex = 9
        Me.PictureBox10.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(170, 80)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel5.StateCommon.Padding = New System.Windows.Forms.Padding(-3, -1, -3, -1)
        Me.KryptonLabel5.TabIndex = 7
        Me.KryptonLabel5.Values.Text = "Genre"
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Location = New System.Drawing.Point(168, 39)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(15, 16)
        Me.PictureBox11.TabIndex = 6
        Me.PictureBox11.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(346, 37)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(0, 2)
        Me.KryptonLabel7.StateCommon.Padding = New System.Windows.Forms.Padding(-2, -1, -2, -1)
        Me.KryptonLabel7.StateCommon.ShortText.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.Switch25
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel7.TabIndex = 5
        Me.KryptonLabel7.Values.Text = ""
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(672, 0)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(80, 80)
        Me.btnBackup.StateCommon.Back.Image = My.Resources.Resources.backup
        Me.btnBackup.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnBackup.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnBackup.TabIndex = 8
        Me.btnBackup.Values.Text = "Backup"
        '
        'btnRestore
        '
        Me.btnRestore.Location = New System.Drawing.Point(753, 0)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(80, 80)
        Me.btnRestore.StateCommon.Back.Image = My.Resources.Resources.restore
        Me.btnRestore.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnRestore.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnRestore.TabIndex = 9
        Me.btnRestore.Values.Text = "Restore"
        '
        'btnPlayMovie
        '
        Me.btnPlayMovie.Enabled = False
        Me.btnPlayMovie.Location = New System.Drawing.Point(255, 0)
        Me.btnPlayMovie.Name = "btnPlayMovie"
        Me.btnPlayMovie.Size = New System.Drawing.Size(80, 80)
        Me.btnPlayMovie.StateCommon.Back.Image = My.Resources.Resources.play
        Me.btnPlayMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnPlayMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnPlayMovie.TabIndex = 10
        Me.btnPlayMovie.Values.Text = "Play Movie"
        '
        'btnIMDB
        '
        Me.btnIMDB.Enabled = False
        Me.btnIMDB.Location = New System.Drawing.Point(336, 0)
        Me.btnIMDB.Name = "btnIMDB"
        Me.btnIMDB.Size = New System.Drawing.Size(80, 80)
        Me.btnIMDB.StateCommon.Back.Image = My.Resources.Resources.imdb6
        Me.btnIMDB.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnIMDB.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnIMDB.TabIndex = 11
        Me.btnIMDB.Values.Text = "Go to IMDB"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(174, 0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(80, 80)
        Me.btnSearch.StateCommon.Back.Image = My.Resources.Resources.search
        Me.btnSearch.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.btnSearch.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 53, -1, -1)
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.Values.Text = "Search"
        '
        'GroupSearch
        '
        Me.GroupSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupSearch.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup2})
        Me.GroupSearch.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupSearch.HeaderVisibleSecondary = False
        Me.GroupSearch.Location = New System.Drawing.Point(0, 87)
        Me.GroupSearch.Name = "GroupSearch"
        '
        'GroupSearch.Panel
        '
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchMedia)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel17)
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearchDirector)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel16)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchYearFrom)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchYearTo)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel15)
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearchActor)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel14)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchGenre2)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel13)
        Me.GroupSearch.Panel.Controls.Add(Me.cbSearchGenre1)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel12)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel8)
        Me.GroupSearch.Panel.Controls.Add(Me.tbSearchName)
        Me.GroupSearch.Panel.Controls.Add(Me.KryptonLabel6)
        Me.GroupSearch.Size = New System.Drawing.Size(913, 90)
        Me.GroupSearch.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupSearch.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupSearch.TabIndex = 14
        Me.GroupSearch.ValuesPrimary.Heading = "Search"
        Me.GroupSearch.ValuesPrimary.Image = My.Resources.Resources.search_16
        Me.GroupSearch.ValuesSecondary.Heading = ""
        Me.GroupSearch.Visible = False
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Text = "Clear all"
        Me.ButtonSpecHeaderGroup2.UniqueName = "9F1E3B09FD7B458424BC1FEEBF4D89A8"
        '
        'cbSearchMedia
        '
        Me.cbSearchMedia.DropDownWidth = 79
        Me.cbSearchMedia.Location = New System.Drawing.Point(827, 30)
        Me.cbSearchMedia.MinimumSize = New System.Drawing.Size(0, 22)
        Me.cbSearchMedia.Name = "cbSearchMedia"
        Me.cbSearchMedia.Size = New System.Drawing.Size(74, 22)
        Me.cbSearchMedia.TabIndex = 58
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(821, 4)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel17.TabIndex = 65
        Me.KryptonLabel17.Values.Text = "Media"
        '
        'tbSearchDirector
        '
        Me.tbSearchDirector.Location = New System.Drawing.Point(686, 30)
        Me.tbSearchDirector.Name = "tbSearchDirector"
        Me.tbSearchDirector.Size = New System.Drawing.Size(125, 22)
        Me.tbSearchDirector.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbSearchDirector.TabIndex = 57
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(679, 4)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel16.TabIndex = 62
        Me.KryptonLabel16.Values.Text = "Director"
        '
        'cbSearchYearFrom
        '
        Me.cbSearchYearFrom.DropDownWidth = 50
        Me.cbSearchYearFrom.Location = New System.Drawing.Point(199, 30)
        Me.cbSearchYearFrom.MinimumSize = New System.Drawing.Size(0, 22)
        Me.cbSearchYearFrom.Name = "cbSearchYearFrom"
        Me.cbSearchYearFrom.Size = New System.Drawing.Size(50, 22)
        Me.cbSearchYearFrom.TabIndex = 52
        '
        'cbSearchYearTo
        '
        Me.cbSearchYearTo.DropDownWidth = 50
        Me.cbSearchYearTo.Location = New System.Drawing.Point(255, 30)
        Me.cbSearchYearTo.MinimumSize = New System.Drawing.Size(0, 22)
        Me.cbSearchYearTo.Name = "cbSearchYearTo"
        Me.cbSearchYearTo.Size = New System.Drawing.Size(50, 22)
        Me.cbSearchYearTo.TabIndex = 53
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(296, 30)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(15, 20)
        Me.KryptonLabel15.TabIndex = 61
        Me.KryptonLabel15.Values.Text = "-"
        '
        'tbSearchActor
        '
        Me.tbSearchActor.Location = New System.Drawing.Point(545, 30)
        Me.tbSearchActor.Name = "tbSearchActor"
        Me.tbSearchActor.Size = New System.Drawing.Size(125, 22)
        Me.tbSearchActor.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbSearchActor.TabIndex = 56
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(538, 4)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(40, 20)
        Me.KryptonLabel14.TabIndex = 58
        Me.KryptonLabel14.Values.Text = "Actor"
        '
        'cbSearchGenre2
        '
        Me.cbSearchGenre2.DropDownWidth = 79
        Me.cbSearchGenre2.Location = New System.Drawing.Point(433, 30)
        Me.cbSearchGenre2.MinimumSize = New System.Drawing.Size(0, 22)
        Me.cbSearchGenre2.Name = "cbSearchGenre2"
        Me.cbSearchGenre2.Size = New System.Drawing.Size(96, 22)
        Me.cbSearchGenre2.TabIndex = 55
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(427, 4)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(53, 20)
        Me.KryptonLabel13.TabIndex = 56
        Me.KryptonLabel13.Values.Text = "Genre 2"
        '
        'cbSearchGenre1
        '
        Me.cbSearchGenre1.DropDownWidth = 79
        Me.cbSearchGenre1.Location = New System.Drawing.Point(321, 30)
        Me.cbSearchGenre1.MinimumSize = New System.Drawing.Size(0, 22)
        Me.cbSearchGenre1.Name = "cbSearchGenre1"
        Me.cbSearchGenre1.Size = New System.Drawing.Size(96, 22)
        Me.cbSearchGenre1.TabIndex = 54
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(315, 4)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(53, 20)
        Me.KryptonLabel12.TabIndex = 54
        Me.KryptonLabel12.Values.Text = "Genre 1"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(193, 4)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel8.TabIndex = 52
        Me.KryptonLabel8.Values.Text = "Release Year"
        '
        'tbSearchName
        '
        Me.tbSearchName.Location = New System.Drawing.Point(7, 30)
        Me.tbSearchName.Name = "tbSearchName"
        Me.tbSearchName.Size = New System.Drawing.Size(176, 22)
        Me.tbSearchName.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbSearchName.TabIndex = 51
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(1, 4)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel6.TabIndex = 8
        Me.KryptonLabel6.Values.Text = "Name"
        '
        'IDDataGridViewTextBoxColumn1
        '
        Me.IDDataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn1.Name = "IDDataGridViewTextBoxColumn1"
        '
        'NameDataGridViewTextBoxColumn1
        '
        Me.NameDataGridViewTextBoxColumn1.DataPropertyName = "Name"
        Me.NameDataGridViewTextBoxColumn1.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn1.Name = "NameDataGridViewTextBoxColumn1"
        '
        'ReleaseYearDataGridViewTextBoxColumn1
        '
        Me.ReleaseYearDataGridViewTextBoxColumn1.DataPropertyName = "Release Year"
        Me.ReleaseYearDataGridViewTextBoxColumn1.HeaderText = "Release Year"
        Me.ReleaseYearDataGridViewTextBoxColumn1.Name = "ReleaseYearDataGridViewTextBoxColumn1"
        '
        'GenreDataGridViewTextBoxColumn1
        '
        Me.GenreDataGridViewTextBoxColumn1.DataPropertyName = "Genre"
        Me.GenreDataGridViewTextBoxColumn1.HeaderText = "Genre"
        Me.GenreDataGridViewTextBoxColumn1.Name = "GenreDataGridViewTextBoxColumn1"
        '
        'PlotDataGridViewTextBoxColumn
        '
        Me.PlotDataGridViewTextBoxColumn.DataPropertyName = "Plot"
        Me.PlotDataGridViewTextBoxColumn.HeaderText = "Plot"
        Me.PlotDataGridViewTextBoxColumn.Name = "PlotDataGridViewTextBoxColumn"
        '
        'RatingDataGridViewTextBoxColumn1
        '
        Me.RatingDataGridViewTextBoxColumn1.DataPropertyName = "Rating"
        Me.RatingDataGridViewTextBoxColumn1.HeaderText = "Rating"
        Me.RatingDataGridViewTextBoxColumn1.Name = "RatingDataGridViewTextBoxColumn1"
        '
        'ActorsDataGridViewTextBoxColumn1
        '
        Me.ActorsDataGridViewTextBoxColumn1.DataPropertyName = "Actors"
        Me.ActorsDataGridViewTextBoxColumn1.HeaderText = "Actors"
        Me.ActorsDataGridViewTextBoxColumn1.Name = "ActorsDataGridViewTextBoxColumn1"
        '
        'DirectorDataGridViewTextBoxColumn1
        '
        Me.DirectorDataGridViewTextBoxColumn1.DataPropertyName = "Director"
        Me.DirectorDataGridViewTextBoxColumn1.HeaderText = "Director"
        Me.DirectorDataGridViewTextBoxColumn1.Name = "DirectorDataGridViewTextBoxColumn1"
        '
        'IMDBIDDataGridViewTextBoxColumn
        '
        Me.IMDBIDDataGridViewTextBoxColumn.DataPropertyName = "IMDB ID"
        Me.IMDBIDDataGridViewTextBoxColumn.HeaderText = "IMDB ID"
        Me.IMDBIDDataGridViewTextBoxColumn.Name = "IMDBIDDataGridViewTextBoxColumn"
        '
        'FilepathDataGridViewTextBoxColumn
        '
        Me.FilepathDataGridViewTextBoxColumn.DataPropertyName = "Filepath"
        Me.FilepathDataGridViewTextBoxColumn.HeaderText = "Filepath"
        Me.FilepathDataGridViewTextBoxColumn.Name = "FilepathDataGridViewTextBoxColumn"
        '
        'CoverDataGridViewTextBoxColumn
        '
        Me.CoverDataGridViewTextBoxColumn.DataPropertyName = "Cover"
        Me.CoverDataGridViewTextBoxColumn.HeaderText = "Cover"
        Me.CoverDataGridViewTextBoxColumn.Name = "CoverDataGridViewTextBoxColumn"
        '
        'MediaDataGridViewTextBoxColumn
        '
        Me.MediaDataGridViewTextBoxColumn.DataPropertyName = "Media"
        Me.MediaDataGridViewTextBoxColumn.HeaderText = "Media"
        Me.MediaDataGridViewTextBoxColumn.Name = "MediaDataGridViewTextBoxColumn"
        '
        'NotesDataGridViewTextBoxColumn
        '
        Me.NotesDataGridViewTextBoxColumn.DataPropertyName = "Notes"
        Me.NotesDataGridViewTextBoxColumn.HeaderText = "Notes"
        Me.NotesDataGridViewTextBoxColumn.Name = "NotesDataGridViewTextBoxColumn"
        '
        'LocationDataGridViewTextBoxColumn
        '
        Me.LocationDataGridViewTextBoxColumn.DataPropertyName = "Location"
        Me.LocationDataGridViewTextBoxColumn.HeaderText = "Location"
        Me.LocationDataGridViewTextBoxColumn.Name = "LocationDataGridViewTextBoxColumn"
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1})
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Menu Item"
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.Connection = Nothing
        Me.TableAdapterManager.FilenameConversionTableAdapter = Nothing
        Me.TableAdapterManager.MoviesTableAdapter = Nothing
        Me.TableAdapterManager.SettingsTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = My_Movie_Library.LibraryDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'FilenameConversionBindingSource
        '
        Me.FilenameConversionBindingSource.DataMember = "FilenameConversion"
        Me.FilenameConversionBindingSource.DataSource = Me.LibraryDataSet
        '
        'FilenameConversionTableAdapter
        '
        Me.FilenameConversionTableAdapter.ClearBeforeFill = True
        '
        'SettingsBindingSource
        '
        Me.SettingsBindingSource.DataMember = "Settings"
        Me.SettingsBindingSource.DataSource = Me.LibraryDataSet
        '
        'SettingsTableAdapter
        '
        Me.SettingsTableAdapter.ClearBeforeFill = True
        '
        'ContextTools
        '
        Me.ContextTools.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateMovieInformationToolStripMenuItem, Me.ImportMoviesFromFilesToolStripMenuItem, Me.ExportMoviesToFileToolStripMenuItem, Me.DeleteUnusedCoverImagesToolStripMenuItem})
        Me.ContextTools.Name = "ContextTools"
        Me.ContextTools.Size = New System.Drawing.Size(223, 92)
        '
        'UpdateMovieInformationToolStripMenuItem
        '
        Me.UpdateMovieInformationToolStripMenuItem.Image = My.Resources.Resources.update_16
        Me.UpdateMovieInformationToolStripMenuItem.Name = "UpdateMovieInformationToolStripMenuItem"
        Me.UpdateMovieInformationToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.UpdateMovieInformationToolStripMenuItem.Text = "Update movie information"
        '
        'ImportMoviesFromFilesToolStripMenuItem
        '
        Me.ImportMoviesFromFilesToolStripMenuItem.Image = My.Resources.Resources.import_16
        Me.ImportMoviesFromFilesToolStripMenuItem.Name = "ImportMoviesFromFilesToolStripMenuItem"
        Me.ImportMoviesFromFilesToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ImportMoviesFromFilesToolStripMenuItem.Text = "Import movies from file"
        '
        'ExportMoviesToFileToolStripMenuItem
        '
        Me.ExportMoviesToFileToolStripMenuItem.Image = My.Resources.Resources.export_16
        Me.ExportMoviesToFileToolStripMenuItem.Name = "ExportMoviesToFileToolStripMenuItem"
        Me.ExportMoviesToFileToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ExportMoviesToFileToolStripMenuItem.Text = "Export movies to file"
        '
        'DeleteUnusedCoverImagesToolStripMenuItem
        '
        Me.DeleteUnusedCoverImagesToolStripMenuItem.Image = My.Resources.Resources.delete_16
        Me.DeleteUnusedCoverImagesToolStripMenuItem.Name = "DeleteUnusedCoverImagesToolStripMenuItem"
        Me.DeleteUnusedCoverImagesToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.DeleteUnusedCoverImagesToolStripMenuItem.Text = "Delete unused cover images"
        '
        'KryptonDropButton1
        '
        Me.KryptonDropButton1.ContextMenuStrip = Me.ContextTools
        Me.KryptonDropButton1.DropDownPosition = ComponentFactory.Krypton.Toolkit.VisualOrientation.Bottom
        Me.KryptonDropButton1.Location = New System.Drawing.Point(834, 0)
        Me.KryptonDropButton1.Name = "KryptonDropButton1"
        Me.KryptonDropButton1.Size = New System.Drawing.Size(80, 80)
        Me.KryptonDropButton1.Splitter = False
        Me.KryptonDropButton1.StateCommon.Back.Image = My.Resources.Resources.tools
        Me.KryptonDropButton1.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.Tile
        Me.KryptonDropButton1.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 45, -1, -1)
        Me.KryptonDropButton1.TabIndex = 6
        Me.KryptonDropButton1.Values.Text = ""
        '
        'MoviesTableAdapter
        '
        Me.MoviesTableAdapter.ClearBeforeFill = True
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "A762F723E267443A9AB5E104C247D47E"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(915, 652)
        Me.Controls.Add(Me.KryptonDropButton1)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnIMDB)
        Me.Controls.Add(Me.btnPlayMovie)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.KryptonHeaderGroup2)
        Me.Controls.Add(Me.btnAddFolder)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEditMovie)
        Me.Controls.Add(Me.btnAddMovie)
        Me.Controls.Add(Me.GroupListOfMovies)
        Me.Controls.Add(Me.GroupSearch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(931, 500)
        Me.Name = "Main"
        Me.Text = "My Movie Library"
        CType(Me.dgMovieList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoviesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LibraryDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupListOfMovies.Panel.ResumeLayout(False)
        CType(Me.GroupListOfMovies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupListOfMovies.ResumeLayout(False)
        Me.ContextShowHide.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.pbR10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSearch.Panel.ResumeLayout(False)
        Me.GroupSearch.Panel.PerformLayout()
        CType(Me.GroupSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSearch.ResumeLayout(False)
        CType(Me.cbSearchMedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchYearFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchYearTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchGenre2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSearchGenre1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilenameConversionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextTools.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
