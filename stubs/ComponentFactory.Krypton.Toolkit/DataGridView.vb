' Stand-in for the outside ComponentFactory.Krypton.Toolkit library, written from the program's callers:
' KryptonDataGridView and its columns, the plain WinForms grid and columns.

Public Class KryptonDataGridView
    Inherits DataGridView

    Private ReadOnly _stateCommon As PaletteDataGridView

    Public Sub New()
        _stateCommon = New PaletteDataGridView(Sub() If Not _stateCommon.Background.Color1.IsEmpty Then BackgroundColor = _stateCommon.Background.Color1)
    End Sub

    ''' <summary>Background.Color1 is the grid's BackgroundColor; BackStyle is kept only.</summary>
    Public ReadOnly Property StateCommon As PaletteDataGridView
        Get
            Return _stateCommon
        End Get
    End Property
End Class

Public Class KryptonDataGridViewTextBoxColumn
    Inherits DataGridViewTextBoxColumn
End Class

Public Class KryptonDataGridViewButtonColumn
    Inherits DataGridViewButtonColumn
End Class

Public Class KryptonDataGridViewCheckBoxColumn
    Inherits DataGridViewCheckBoxColumn
End Class
