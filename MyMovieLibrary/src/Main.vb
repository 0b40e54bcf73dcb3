' Part of the library's main window, built on a Krypton form: it declares the controls whose
' events the form handles, two sets of grid columns, the binding pieces for the Movies table, and
' public fields that hold shared window state and skin colours. Construction runs
' InitializeComponent before anything else. Dispose releases the components container and then
' always passes control to the base form's Dispose.
Imports System.ComponentModel
Imports MRG.Controls.UI
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Math
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports Ionic.Zip
Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one detaches any
    ''' Handles-clause handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tbSearchDirector As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cbSearchMedia As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    ''' <summary>
    ''' These columns and the later ones form two separate sets with different members: this set has
    ''' Plot and Cover, and the other has Duration, Added, LastPlayed and TimesPlayed. The numeric
    ''' suffix does not mark the set, since Media and Notes have no suffix here but do in the other
    ''' set, so match a column by its field name rather than by its suffix.
    ''' </summary>
    Friend WithEvents IDDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReleaseYearDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GenreDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlotDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RatingDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActorsDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DirectorDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMDBIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilepathDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoverDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MediaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LocationDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KryptonContextMenuItems1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuItem1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ContextShowHide As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextTools As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UpdateMovieInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMoviesFromFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMoviesToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteUnusedCoverImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonDropButton1 As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents MoviesBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' A typed-dataset adapter for the Movies table; its generated Fill and Update methods move
    ''' rows between the database and the dataset.
    ''' </summary>
    Friend WithEvents MoviesTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.MoviesTableAdapter
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReleaseYearDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GenreDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RatingDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActorsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DirectorDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MediaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IMDBIDDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FilepathDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LocationDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DurationDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddedDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastPlayedDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimesPlayedDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny

    ''' <summary>
    ''' Only this flag gets an explicit initial value, but VB Booleans default to False, so
    ''' ExitFast, SearchPanelOn, ResetLayout and AutoBackupNow also start out False.
    ''' </summary>
    Public DBconnected As Boolean = False
    Public ExitFast As Boolean
    ''' <summary>
    ''' Declared with Dim at class level, so this is the only private state field here; every other
    ''' field in this group is Public and can be read or written from outside the form.
    ''' </summary>
    Dim DecimalSeparator As Char
    Public DataPath As String 'location of input  data folder
    ''' <summary>
    ''' The Integer default is 0, which is also the index of the first row, so a value of 0 alone
    ''' does not mean that nothing is selected.
    ''' </summary>
    Public SelectedRow As Integer
    ''' <summary>
    ''' Both selection strings start as Nothing until something assigns them, so code that reads
    ''' them must allow for Nothing.
    ''' </summary>
    Public SelectedMoviePath As String
    Public SelectedIMDBid As String
    Public SearchPanelOn As Boolean ' keep search panel open if true
    Public ResetLayout As Boolean
    Public AutoBackupNow As Boolean



    ''' <summary>
    ''' Color is a structure, so each of these starts as Color.Empty; use IsEmpty to tell whether a
    ''' colour has been set yet.
    ''' </summary>
    Public SkinBackColor As Color
    Public SkinActiveColor As Color
    Public SkinInactive1Color As Color
    Public SkinInactive2Color As Color
    Public SkinSelectionColor As Color

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed objects are
            ' left alone. The container can also be Nothing when no component was added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
