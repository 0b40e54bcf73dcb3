<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditMovie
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditMovie))
        Me.GroupEditInfo = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.tbDuration = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.btnBrowseFilepath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.tbNotes = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbPlot = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbLocation = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbIMDB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cbMedia = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.tbName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbActors = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbFilepath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbRating = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbDirector = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbYear = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.tbGenre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ConChangeCover = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.KryptonContextMenuItems2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnFromIMDB = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me.KryptonContextMenuItem3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.btnBrowse = New ComponentFactory.Krypton.Toolkit.KryptonCommand()
        Me.btnAddMovie = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.btnCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonContextMenuItems1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.KryptonContextMenuItem1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuHeading1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading()
        Me.KryptonContextMenuImageSelect1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuImageSelect2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuImageSelect3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.KryptonContextMenuCheckButton1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckButton()
        Me.KryptonContextMenuImageSelect4 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupEditCover = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.ButtonSpecHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.PanelProgress = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lbStatus = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.GroupEditInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupEditInfo.Panel.SuspendLayout()
        Me.GroupEditInfo.SuspendLayout()
        CType(Me.cbMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupEditCover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupEditCover.Panel.SuspendLayout()
        Me.GroupEditCover.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupEditInfo
        '
        Me.GroupEditInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupEditInfo.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupEditInfo.Location = New System.Drawing.Point(278, 1)
        Me.GroupEditInfo.Name = "GroupEditInfo"
        '
        'GroupEditInfo.Panel
        '
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbDuration)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel13)
        Me.GroupEditInfo.Panel.Controls.Add(Me.btnBrowseFilepath)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbNotes)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel12)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbPlot)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel11)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbLocation)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel10)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbIMDB)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel8)
        Me.GroupEditInfo.Panel.Controls.Add(Me.cbMedia)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbName)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbActors)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbFilepath)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbRating)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbDirector)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbYear)
        Me.GroupEditInfo.Panel.Controls.Add(Me.tbGenre)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel7)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel6)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel5)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel9)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel4)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel2)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel1)
        Me.GroupEditInfo.Panel.Controls.Add(Me.KryptonLabel3)
        Me.GroupEditInfo.Size = New System.Drawing.Size(548, 433)
        Me.GroupEditInfo.StateCommon.Back.Color1 = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupEditInfo.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupEditInfo.TabIndex = 4
        Me.GroupEditInfo.ValuesPrimary.Heading = " Edit Movie"
        Me.GroupEditInfo.ValuesPrimary.Image = My.Resources.Resources.document_pencil_16
        Me.GroupEditInfo.ValuesSecondary.Heading = "Edit the movie information, and press Save to store the changes"
        '
        'tbDuration
        '
        Me.tbDuration.Location = New System.Drawing.Point(494, 97)
        Me.tbDuration.Name = "tbDuration"
        Me.tbDuration.Size = New System.Drawing.Size(36, 22)
        Me.tbDuration.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbDuration.TabIndex = 75
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(430, 97)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(58, 20)
        Me.KryptonLabel13.TabIndex = 76
        Me.KryptonLabel13.Values.Text = "Duration"
        '
        'btnBrowseFilepath
        '
        Me.btnBrowseFilepath.Location = New System.Drawing.Point(503, 218)
        Me.btnBrowseFilepath.Name = "btnBrowseFilepath"
        Me.btnBrowseFilepath.Size = New System.Drawing.Size(27, 22)
        Me.btnBrowseFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, 0, -1, 0)
        Me.btnBrowseFilepath.TabIndex = 74
        Me.btnBrowseFilepath.Values.Text = "..."
        '
        'tbNotes
        '
        Me.tbNotes.Location = New System.Drawing.Point(76, 321)
        Me.tbNotes.Multiline = True
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.Size = New System.Drawing.Size(456, 45)
        Me.tbNotes.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbNotes.TabIndex = 61
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(25, 321)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel12.TabIndex = 73
        Me.KryptonLabel12.Values.Text = "Notes"
        '
        'tbPlot
        '
        Me.tbPlot.Location = New System.Drawing.Point(76, 258)
        Me.tbPlot.Multiline = True
        Me.tbPlot.Name = "tbPlot"
        Me.tbPlot.Size = New System.Drawing.Size(456, 45)
        Me.tbPlot.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbPlot.TabIndex = 60
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(36, 258)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel11.TabIndex = 72
        Me.KryptonLabel11.Values.Text = "Plot"
        '
        'tbLocation
        '
        Me.tbLocation.Location = New System.Drawing.Point(319, 178)
        Me.tbLocation.Name = "tbLocation"
        Me.tbLocation.Size = New System.Drawing.Size(211, 22)
        Me.tbLocation.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbLocation.TabIndex = 58
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(14, 220)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel10.TabIndex = 71
        Me.KryptonLabel10.Values.Text = "Filepath"
        '
        'tbIMDB
        '
        Me.tbIMDB.Location = New System.Drawing.Point(455, 54)
        Me.tbIMDB.Name = "tbIMDB"
        Me.tbIMDB.Size = New System.Drawing.Size(75, 22)
        Me.tbIMDB.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbIMDB.TabIndex = 55
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(408, 56)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel8.TabIndex = 70
        Me.KryptonLabel8.Values.Text = "IMDB"
        '
        'cbMedia
        '
        Me.cbMedia.DropDownWidth = 179
        Me.cbMedia.Location = New System.Drawing.Point(76, 179)
        Me.cbMedia.Name = "cbMedia"
        Me.cbMedia.Size = New System.Drawing.Size(147, 21)
        Me.cbMedia.TabIndex = 57
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(76, 16)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(298, 22)
        Me.tbName.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbName.TabIndex = 50
        '
        'tbActors
        '
        Me.tbActors.Location = New System.Drawing.Point(76, 138)
        Me.tbActors.Name = "tbActors"
        Me.tbActors.Size = New System.Drawing.Size(454, 22)
        Me.tbActors.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbActors.TabIndex = 56
        '
        'tbFilepath
        '
        Me.tbFilepath.Location = New System.Drawing.Point(76, 218)
        Me.tbFilepath.Name = "tbFilepath"
        Me.tbFilepath.Size = New System.Drawing.Size(421, 22)
        Me.tbFilepath.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbFilepath.TabIndex = 59
        '
        'tbRating
        '
        Me.tbRating.Location = New System.Drawing.Point(373, 97)
        Me.tbRating.Name = "tbRating"
        Me.tbRating.Size = New System.Drawing.Size(36, 22)
        Me.tbRating.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbRating.TabIndex = 53
        '
        'tbDirector
        '
        Me.tbDirector.Location = New System.Drawing.Point(76, 97)
        Me.tbDirector.Name = "tbDirector"
        Me.tbDirector.Size = New System.Drawing.Size(212, 22)
        Me.tbDirector.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbDirector.TabIndex = 54
        '
        'tbYear
        '
        Me.tbYear.Location = New System.Drawing.Point(455, 16)
        Me.tbYear.Name = "tbYear"
        Me.tbYear.Size = New System.Drawing.Size(75, 22)
        Me.tbYear.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbYear.TabIndex = 51
        '
        'tbGenre
        '
        Me.tbGenre.Location = New System.Drawing.Point(76, 54)
        Me.tbGenre.Name = "tbGenre"
        Me.tbGenre.Size = New System.Drawing.Size(298, 22)
        Me.tbGenre.StateCommon.Content.Padding = New System.Windows.Forms.Padding(2)
        Me.tbGenre.TabIndex = 52
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(25, 18)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel7.TabIndex = 69
        Me.KryptonLabel7.Values.Text = "Name"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(415, 18)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(34, 20)
        Me.KryptonLabel6.TabIndex = 68
        Me.KryptonLabel6.Values.Text = "Year"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(321, 99)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(46, 20)
        Me.KryptonLabel5.TabIndex = 67
        Me.KryptonLabel5.Values.Text = "Rating"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(256, 180)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel9.TabIndex = 66
        Me.KryptonLabel9.Values.Text = "Location"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(25, 180)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel4.TabIndex = 65
        Me.KryptonLabel4.Values.Text = "Media"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(16, 99)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel2.TabIndex = 64
        Me.KryptonLabel2.Values.Text = "Director"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(25, 56)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel1.TabIndex = 62
        Me.KryptonLabel1.Values.Text = "Genre"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(25, 140)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel3.TabIndex = 63
        Me.KryptonLabel3.Values.Text = "Actors"
        '
        'ConChangeCover
        '
        Me.ConChangeCover.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItems2})
        '
        'KryptonContextMenuItems2
        '
        Me.KryptonContextMenuItems2.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem2, Me.KryptonContextMenuItem3})
        '
        'KryptonContextMenuItem2
        '
        Me.KryptonContextMenuItem2.KryptonCommand = Me.btnFromIMDB
        Me.KryptonContextMenuItem2.Tag = "FromIMDB"
        Me.KryptonContextMenuItem2.Text = "From IMDB"
        '
        'btnFromIMDB
        '
        Me.btnFromIMDB.Text = "From IMDB"
        '
        'KryptonContextMenuItem3
        '
        Me.KryptonContextMenuItem3.KryptonCommand = Me.btnBrowse
        Me.KryptonContextMenuItem3.Tag = "Browse"
        Me.KryptonContextMenuItem3.Text = "Browse..."
        '
        'btnBrowse
        '
        Me.btnBrowse.Text = "Browse.."
        '
        'btnAddMovie
        '
        Me.btnAddMovie.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddMovie.Location = New System.Drawing.Point(747, 444)
        Me.btnAddMovie.Name = "btnAddMovie"
        Me.btnAddMovie.Size = New System.Drawing.Size(79, 40)
        Me.btnAddMovie.StateCommon.Back.Image = My.Resources.Resources.done1
        Me.btnAddMovie.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterLeft
        Me.btnAddMovie.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnAddMovie.StateCommon.Content.Padding = New System.Windows.Forms.Padding(25, -1, -1, -1)
        Me.btnAddMovie.TabIndex = 9
        Me.btnAddMovie.Values.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(1, 444)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 40)
        Me.btnCancel.StateCommon.Back.Image = My.Resources.Resources.stop4
        Me.btnCancel.StateCommon.Back.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.CenterRight
        Me.btnCancel.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.btnCancel.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -1, 25, -1)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Values.Text = "Cancel"
        '
        'KryptonContextMenuItems1
        '
        Me.KryptonContextMenuItems1.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.KryptonContextMenuItem1})
        Me.KryptonContextMenuItems1.Tag = "From IMDB"
        '
        'KryptonContextMenuItem1
        '
        Me.KryptonContextMenuItem1.Text = "Menu Item"
        '
        'KryptonContextMenuHeading1
        '
        Me.KryptonContextMenuHeading1.ExtraText = ""
        '
        'KryptonContextMenuImageSelect1
        '
        Me.KryptonContextMenuImageSelect1.Tag = "Browse.."
        '
        'KryptonContextMenuCheckButton1
        '
        Me.KryptonContextMenuCheckButton1.Text = "CheckButton"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "jpg"
        Me.OpenFileDialog1.Filter = "jpg files|*.jpg"
        Me.OpenFileDialog1.Title = "Select Cover image file"
        '
        'GroupEditCover
        '
        Me.GroupEditCover.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1, Me.ButtonSpecHeaderGroup2})
        Me.GroupEditCover.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupEditCover.Location = New System.Drawing.Point(1, 1)
        Me.GroupEditCover.Name = "GroupEditCover"
        '
        'GroupEditCover.Panel
        '
        Me.GroupEditCover.Panel.Controls.Add(Me.PictureBox1)
        Me.GroupEditCover.Size = New System.Drawing.Size(271, 433)
        Me.GroupEditCover.StateCommon.HeaderPrimary.Content.Padding = New System.Windows.Forms.Padding(4, 4, -1, 4)
        Me.GroupEditCover.TabIndex = 10
        Me.GroupEditCover.ValuesPrimary.Heading = " Cover Photo"
        Me.GroupEditCover.ValuesPrimary.Image = My.Resources.Resources.photo_16
        Me.GroupEditCover.ValuesSecondary.Heading = "Change or remove this photo"
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.KryptonContextMenu = Me.ConChangeCover
        Me.ButtonSpecHeaderGroup1.Text = "Change"
        Me.ButtonSpecHeaderGroup1.UniqueName = "CC060FDFC5824F57A4A26226E6371B09"
        '
        'ButtonSpecHeaderGroup2
        '
        Me.ButtonSpecHeaderGroup2.Text = "Remove"
        Me.ButtonSpecHeaderGroup2.UniqueName = "5652A0EB2FBD429F479B2225C5FB845B"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(269, 383)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "Select Movie File To Add"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.Image = My.Resources.Resources.help3
        Me.ButtonSpecAny1.UniqueName = "4A1D2DF3710D481365B8B6884BE50008"
        '
        'PanelProgress
        '
        Me.PanelProgress.Controls.Add(Me.lbStatus)
        Me.PanelProgress.Location = New System.Drawing.Point(190, 161)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(447, 54)
        Me.PanelProgress.StateCommon.Color1 = System.Drawing.SystemColors.ActiveCaption
        Me.PanelProgress.TabIndex = 11
        Me.PanelProgress.Visible = False
        '
        'lbStatus
        '
        Me.lbStatus.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbStatus.Location = New System.Drawing.Point(14, 12)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(355, 29)
        Me.lbStatus.TabIndex = 0
        Me.lbStatus.Values.Text = "Downloading thumbnails. Please wait..."
        '
        'EditMovie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.ClientSize = New System.Drawing.Size(827, 485)
        Me.Controls.Add(Me.PanelProgress)
        Me.Controls.Add(Me.GroupEditCover)
        Me.Controls.Add(Me.btnAddMovie)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupEditInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "EditMovie"
        Me.Text = "Edit Movie"
        Me.GroupEditInfo.Panel.ResumeLayout(False)
        Me.GroupEditInfo.Panel.PerformLayout()
        CType(Me.GroupEditInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupEditInfo.ResumeLayout(False)
        CType(Me.cbMedia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupEditCover.Panel.ResumeLayout(False)
        CType(Me.GroupEditCover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupEditCover.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupEditInfo As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAddMovie As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ConChangeCover As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItem3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents KryptonContextMenuHeading1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuHeading
    Friend WithEvents KryptonContextMenuImageSelect1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuImageSelect3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents KryptonContextMenuCheckButton1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuCheckButton
    Friend WithEvents KryptonContextMenuImageSelect4 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuImageSelect
    Friend WithEvents btnFromIMDB As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents btnBrowse As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupEditCover As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents tbDuration As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBrowseFilepath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents tbNotes As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbPlot As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbLocation As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbIMDB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbMedia As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents tbName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbActors As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbFilepath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbRating As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbDirector As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbYear As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents tbGenre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents PanelProgress As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lbStatus As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
