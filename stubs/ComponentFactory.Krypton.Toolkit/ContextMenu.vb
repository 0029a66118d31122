' Stand-in for the outside ComponentFactory.Krypton.Toolkit library, written from the program's callers:
' KryptonContextMenu with its items and KryptonCommand. The menu is shown as a ContextMenuStrip built
' from the items each time it opens.

Public Class KryptonCommand
    Inherits Component

    Public Property Text As String = ""

    Public Event Execute As EventHandler

    Friend Sub PerformExecute()
        RaiseEvent Execute(Me, EventArgs.Empty)
    End Sub
End Class

Public MustInherit Class KryptonContextMenuItemBase
    Inherits Component

    Public Property Tag As Object

    ''' <summary>Adds the ToolStrip items that show this item.</summary>
    Friend MustOverride Sub AddTo(items As ToolStripItemCollection)
End Class

Public Class KryptonContextMenuCollection
    Inherits System.Collections.ObjectModel.Collection(Of KryptonContextMenuItemBase)

    Public Sub AddRange(items As KryptonContextMenuItemBase())
        For Each item As KryptonContextMenuItemBase In items
            Add(item)
        Next
    End Sub

    Friend Sub AddTo(items As ToolStripItemCollection)
        For Each item As KryptonContextMenuItemBase In Me
            item.AddTo(items)
        Next
    End Sub
End Class

Public Class KryptonContextMenu
    Inherits Component

    Private ReadOnly _items As New KryptonContextMenuCollection()
    Private _strip As ContextMenuStrip

    Public ReadOnly Property Items As KryptonContextMenuCollection
        Get
            Return _items
        End Get
    End Property

    Friend Sub Show(control As Control, location As Point)
        If _strip IsNot Nothing Then _strip.Dispose()
        _strip = New ContextMenuStrip()
        _items.AddTo(_strip.Items)
        _strip.Show(control, location)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing AndAlso _strip IsNot Nothing Then _strip.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>A group of items, set off from the ones before it by a separator.</summary>
Public Class KryptonContextMenuItems
    Inherits KryptonContextMenuItemBase

    Private ReadOnly _items As New KryptonContextMenuCollection()

    Public ReadOnly Property Items As KryptonContextMenuCollection
        Get
            Return _items
        End Get
    End Property

    Friend Overrides Sub AddTo(items As ToolStripItemCollection)
        If items.Count > 0 Then items.Add(New ToolStripSeparator())
        _items.AddTo(items)
    End Sub
End Class

''' <summary>A menu item: clicking it raises its KryptonCommand's Execute.</summary>
Public Class KryptonContextMenuItem
    Inherits KryptonContextMenuItemBase

    Public Property Text As String = ""
    Public Property KryptonCommand As KryptonCommand

    Friend Overrides Sub AddTo(items As ToolStripItemCollection)
        items.Add(New ToolStripMenuItem(Text, Nothing, Sub(s, e)
                                                           If KryptonCommand IsNot Nothing Then KryptonCommand.PerformExecute()
                                                       End Sub))
    End Sub
End Class

''' <summary>A heading line in bold (ExtraText).</summary>
Public Class KryptonContextMenuHeading
    Inherits KryptonContextMenuItemBase

    Public Property ExtraText As String = ""

    Friend Overrides Sub AddTo(items As ToolStripItemCollection)
        Dim heading As New ToolStripLabel(ExtraText)
        heading.Font = New Font(heading.Font, FontStyle.Bold)
        items.Add(heading)
    End Sub
End Class

''' <summary>A button in the menu that toggles its check mark when clicked.</summary>
Public Class KryptonContextMenuCheckButton
    Inherits KryptonContextMenuItemBase

    Public Property Text As String = ""

    Friend Overrides Sub AddTo(items As ToolStripItemCollection)
        items.Add(New ToolStripMenuItem(Text) With {.CheckOnClick = True})
    End Sub
End Class

''' <summary>An image picker; the program gives it no images, so it adds nothing to the menu.</summary>
Public Class KryptonContextMenuImageSelect
    Inherits KryptonContextMenuItemBase

    Friend Overrides Sub AddTo(items As ToolStripItemCollection)
    End Sub
End Class
