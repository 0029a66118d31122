' Partial half of the main Krypton window of the movie library, holding the designer-declared
' controls together with public state fields that other code can read and set on the form. The
' constructor builds the controls through InitializeComponent. Grid columns, binding sources,
' table adapters, context menus and buttons are stored as Friend WithEvents fields so that Handles
' clauses elsewhere in the class can attach to their events. Dispose releases the components
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields stay Nothing until InitializeComponent assigns them, and
    ''' reassigning one moves any Handles-clause event hookups over to the new object.
    ''' </summary>
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonSpecHeaderGroup2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    ''' <summary>
    ''' These suffixed columns are separate fields from the unsuffixed ID, Name, ReleaseYear and
    ''' similar columns further down, so renaming or removing a column in one set does not affect
    ''' the other.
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
    Friend WithEvents btnTools As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    ''' <summary>
    ''' Each BindingSource is paired with the TableAdapter of the same table prefix (Movies, Files,
    ''' Lists, and Rent further down), so a change to one table needs both fields.
    ''' </summary>
    Friend WithEvents MoviesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MoviesTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.MoviesTableAdapter
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents FilesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FilesTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.FilesTableAdapter
    Friend WithEvents ListsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ListsTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.ListsTableAdapter
    Friend WithEvents ButtonSpecSelect As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ContextSelect As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripShowColumn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSelectNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAddToList As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRent As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ContextListAdd As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ButtonSpecListShow As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ContextListShow As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This typed dataset and its TableAdapterManager come from the EmptyLibraryDataSet types,
    ''' while the adapters above come from the LibraryDataSetTableAdapters namespace.
    ''' </summary>
    Friend WithEvents EmptyLibraryDataSet As My_Movie_Library.EmptyLibraryDataSet
    Friend WithEvents TableAdapterManager1 As My_Movie_Library.EmptyLibraryDataSetTableAdapters.TableAdapterManager
    Friend WithEvents RentBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RentTableAdapter As My_Movie_Library.LibraryDataSetTableAdapters.RentTableAdapter
    ''' <summary>
    ''' Krypton checkbox column, the only column here that is not a plain text column.
    ''' </summary>
    Friend WithEvents ColCheck As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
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
    ''' <summary>
    ''' Column declared without the DataGridViewTextBoxColumn naming pattern used by the other grid
    ''' columns.
    ''' </summary>
    Friend WithEvents Lists As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnReports As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnBackup As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnRestore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnFindIMDBID As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnUpdate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnImport As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btnExport As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel

    ''' <summary>
    ''' Explicitly starts False, so the form counts as unconnected until some code sets it.
    ''' </summary>
    Public DBconnected As Boolean = False
    ''' <summary>
    ''' Private, so only code inside Main can read or set it; until assigned it holds the default
    ''' Char value.
    ''' </summary>
    Private DecimalSeparator As Char
    Public SelectedRow As Integer  ' The pointer in the datagridview 
    Public RowID As Integer           ' The ID of the file as stored in the database
    Public DatasetRowID As Integer    ' The row ID in the dataset
    ''' <summary>
    ''' String field, so it is Nothing until assigned; code comparing it should allow for that.
    ''' </summary>
    Public SelectedIMDBid As String
    ''' <summary>
    ''' These three flags are Public Booleans that start False and are set by code outside this
    ''' declaration list.
    ''' </summary>
    Public SearchPanelOn As Boolean
    Public ResetLayout As Boolean
    Public AutoBackupNow As Boolean

    'SKIN colors
    Public SkinBackColor As Color
    ''' <summary>
    ''' Plain Color fields that start as Color.Empty until assigned.
    ''' </summary>
    Public SkinActiveColor As Color
    Public SkinInactive1Color As Color
    Public SkinInactive2Color As Color
    Public SkinSelectionColor As Color

    ''' <summary>
    ''' Proxy address and credentials are kept as public plain strings, each Nothing until set.
    ''' </summary>
    Public ProxyURL As String
    Public ProxyUser As String
    Public ProxyPW As String

    'Button inizitialization
    Public DisplayedList As Integer = 9999       ' Displayed list, initializecd to all collection
    ''' <summary>
    ''' All four lists are created along with the form, so they are never Nothing and each starts
    ''' with zero entries.
    ''' </summary>
    Public ButtonArangement As New List(Of String)
    Public ButtonName As New List(Of String)
    Public ButtonText As New List(Of String)
    ''' <summary>
    ''' Holds Bitmap objects, so entries removed from the list are not disposed by the list itself.
    ''' </summary>
    Public ButtonIcon As New List(Of Bitmap)

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above is Nothing until it
    ''' runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False, only the base call runs and managed components are left
            ' alone. components is Nothing if no container was created, which is why it is
            ' checked.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on so the base KryptonForm can release its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
