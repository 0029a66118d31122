' Stand-in for the outside ComponentFactory.Krypton.Toolkit library, written from the program's callers:
' KryptonHeaderGroup (primary heading at the top with its ButtonSpecs, secondary heading at the bottom,
' and a KryptonPanel between them that hosts the children) and the ButtonSpecs.

''' <summary>A small button shown in a heading (or a form's corner) that raises Click and opens its menu.</summary>
Public MustInherit Class ButtonSpec
    Inherits Component

    Private Shared ReadOnly CheckedColor As Color = Color.FromArgb(255, 214, 140)

    ''' <summary>The control that shows this ButtonSpec.</summary>
    Friend ReadOnly Button As New Button()
    Private _checked As ButtonCheckState

    Public Event Click As EventHandler

    Protected Sub New()
        Button.FlatStyle = FlatStyle.Flat
        Button.FlatAppearance.BorderSize = 0
        Button.FlatAppearance.BorderColor = SystemColors.ControlDark
        Button.BackColor = Color.Transparent
        Button.TextImageRelation = TextImageRelation.ImageBeforeText
        Button.TabStop = False
        AddHandler Button.Click, AddressOf ButtonClicked
    End Sub

    Public Property Text As String
        Get
            Return Button.Text
        End Get
        Set(value As String)
            Button.Text = value
            Changed()
        End Set
    End Property

    Public Property Image As Image
        Get
            Return Button.Image
        End Get
        Set(value As Image)
            Button.Image = value
            Changed()
        End Set
    End Property

    Public Property UniqueName As String

    ''' <summary>Checked shows the button pressed (highlighted and framed).</summary>
    Public Property Checked As ButtonCheckState
        Get
            Return _checked
        End Get
        Set(value As ButtonCheckState)
            _checked = value
            Button.BackColor = If(value = ButtonCheckState.Checked, CheckedColor, Color.Transparent)
            Button.FlatAppearance.BorderSize = If(value = ButtonCheckState.Checked, 1, 0)
        End Set
    End Property

    ''' <summary>Opened below the button when it is clicked.</summary>
    Public Property KryptonContextMenu As KryptonContextMenu

    ''' <summary>Opened below the button when it is clicked.</summary>
    Public Property ContextMenuStrip As ContextMenuStrip

    Private Sub Changed()
        If Button.Parent IsNot Nothing Then Button.Parent.PerformLayout()
    End Sub

    Private Sub ButtonClicked(sender As Object, e As EventArgs)
        RaiseEvent Click(Me, EventArgs.Empty)
        If KryptonContextMenu IsNot Nothing Then
            KryptonContextMenu.Show(Button, New Point(0, Button.Height))
        ElseIf ContextMenuStrip IsNot Nothing Then
            ContextMenuStrip.Show(Button, New Point(0, Button.Height))
        End If
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Button.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class ButtonSpecAny
    Inherits ButtonSpec
End Class

Public Class ButtonSpecHeaderGroup
    Inherits ButtonSpec
End Class

''' <summary>The ButtonSpecs of a form or header group; tells the owner of each one added.</summary>
Public Class ButtonSpecCollection(Of T As ButtonSpec)
    Inherits System.Collections.ObjectModel.Collection(Of T)

    Private ReadOnly _added As Action(Of T)

    Friend Sub New(added As Action(Of T))
        _added = added
    End Sub

    Public Sub AddRange(specs As T())
        For Each spec As T In specs
            Add(spec)
        Next
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As T)
        MyBase.InsertItem(index, item)
        _added(item)
    End Sub
End Class

''' <summary>ValuesPrimary / ValuesSecondary of a header group: Heading and Image.</summary>
Public Class HeaderValues
    Private ReadOnly _changed As Action
    Private _heading As String = ""
    Private _image As Image

    Friend Sub New(changed As Action)
        _changed = changed
    End Sub

    Public Property Heading As String
        Get
            Return _heading
        End Get
        Set(value As String)
            _heading = value
            _changed()
        End Set
    End Property

    Public Property Image As Image
        Get
            Return _image
        End Get
        Set(value As Image)
            _image = value
            _changed()
        End Set
    End Property
End Class

''' <summary>A heading bar: image and heading text on the left, ButtonSpec buttons on the right.</summary>
Friend Class HeaderBar
    Inherits Control

    Private ReadOnly _primary As Boolean
    Friend Values As HeaderValues
    ''' <summary>Room kept free at the right end for the form's ButtonSpecs.</summary>
    Friend ReservedRight As Integer

    Friend Sub New(primary As Boolean)
        _primary = primary
        SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        If primary Then Font = New Font(Font, FontStyle.Bold)
    End Sub

    Friend Function PreferredHeight() As Integer
        Dim content As Integer = Math.Max(Font.Height, If(Values.Image Is Nothing, 0, Values.Image.Height))
        If Controls.Count > 0 Then content = Math.Max(content, Font.Height + 4)
        Return content + Padding.Vertical
    End Function

    Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
        MyBase.OnLayout(levent)
        Dim x As Integer = Width - 2 - ReservedRight
        For i As Integer = Controls.Count - 1 To 0 Step -1
            Dim b As Control = Controls(i)
            Dim w As Integer = TextRenderer.MeasureText(b.Text, b.Font).Width + 10
            If DirectCast(b, Button).Image IsNot Nothing Then w += DirectCast(b, Button).Image.Width + 4
            b.Bounds = New Rectangle(x - w, 2, w, Height - 4)
            x -= w + 2
        Next
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim top As Color = If(_primary, Color.FromArgb(227, 239, 255), Color.FromArgb(240, 246, 255))
        Dim bottom As Color = If(_primary, Color.FromArgb(175, 210, 255), Color.FromArgb(208, 226, 250))
        Using brush As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Math.Max(1, Width), Math.Max(1, Height)), top, bottom, 90.0F)
            e.Graphics.FillRectangle(brush, ClientRectangle)
        End Using
        Dim x As Integer = Padding.Left
        If Values.Image IsNot Nothing Then
            e.Graphics.DrawImage(Values.Image, x, (Height - Values.Image.Height) \ 2, Values.Image.Width, Values.Image.Height)
            x += Values.Image.Width + 4
        End If
        Dim right As Integer = Width - Padding.Right - ReservedRight
        For Each b As Control In Controls
            right = Math.Min(right, b.Left - 2)
        Next
        TextRenderer.DrawText(e.Graphics, Values.Heading, Font, New Rectangle(x, 0, Math.Max(0, right - x), Height), Color.FromArgb(21, 66, 139),
                              TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis Or TextFormatFlags.SingleLine)
    End Sub
End Class

''' <summary>
''' A framed group: primary heading (ValuesPrimary, ButtonSpecs) at the top, secondary heading
''' (ValuesSecondary) at the bottom and Panel filling the rest. The parts are placed at once on each
''' resize (and again on layout, after the form's scaling), so the Panel has its final size while
''' the designer adds anchored children to it.
''' </summary>
Public Class KryptonHeaderGroup
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly _panel As New KryptonPanel()
    Private ReadOnly _primary As New HeaderBar(True)
    Private ReadOnly _secondary As New HeaderBar(False)
    Private ReadOnly _buttonSpecs As ButtonSpecCollection(Of ButtonSpecHeaderGroup)
    Private ReadOnly _valuesPrimary As HeaderValues
    Private ReadOnly _valuesSecondary As HeaderValues
    Private ReadOnly _stateCommon As PaletteHeaderGroup

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw, True)
        _valuesPrimary = New HeaderValues(AddressOf ApplyStyle)
        _valuesSecondary = New HeaderValues(AddressOf ApplyStyle)
        _stateCommon = New PaletteHeaderGroup(AddressOf ApplyStyle)
        _buttonSpecs = New ButtonSpecCollection(Of ButtonSpecHeaderGroup)(AddressOf AddButtonSpec)
        _primary.Values = _valuesPrimary
        _secondary.Values = _valuesSecondary
        Controls.Add(_panel)
        Controls.Add(_primary)
        Controls.Add(_secondary)
        Size = New Size(200, 150)
        ApplyStyle()
    End Sub

    ''' <summary>The area that hosts the group's children.</summary>
    Public ReadOnly Property Panel As KryptonPanel
        Get
            Return _panel
        End Get
    End Property

    Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecHeaderGroup)
        Get
            Return _buttonSpecs
        End Get
    End Property

    Public ReadOnly Property ValuesPrimary As HeaderValues
        Get
            Return _valuesPrimary
        End Get
    End Property

    Public ReadOnly Property ValuesSecondary As HeaderValues
        Get
            Return _valuesSecondary
        End Get
    End Property

    ''' <summary>Back.Color1 is the Panel's BackColor; HeaderPrimary.Content.Padding pads the primary heading.</summary>
    Public ReadOnly Property StateCommon As PaletteHeaderGroup
        Get
            Return _stateCommon
        End Get
    End Property

    Friend Property ReservedRight As Integer
        Get
            Return _primary.ReservedRight
        End Get
        Set(value As Integer)
            If value = _primary.ReservedRight Then Return
            _primary.ReservedRight = value
            _primary.PerformLayout()
        End Set
    End Property

    ''' <summary>Kept only.</summary>
    Public Property HeaderStylePrimary As HeaderStyle

    Private Sub AddButtonSpec(spec As ButtonSpecHeaderGroup)
        spec.Button.Tag = spec
        spec.Button.Font = Font
        _primary.Controls.Add(spec.Button)
        ApplyStyle()
    End Sub

    Private Sub ApplyStyle()
        If Not _stateCommon.Back.Color1.IsEmpty Then _panel.BackColor = _stateCommon.Back.Color1
        _primary.Padding = _stateCommon.HeaderPrimary.Content.PaddingOr(3)
        _secondary.Padding = New Padding(3)
        PlaceParts()
        _primary.PerformLayout()
        _primary.Invalidate()
        _secondary.Invalidate()
    End Sub

    Private Sub PlaceParts()
        If _secondary Is Nothing Then Return ' a layout during the base constructor
        Dim w As Integer = Math.Max(0, Width - 2)
        Dim hp As Integer = _primary.PreferredHeight(), hs As Integer = _secondary.PreferredHeight()
        _primary.Bounds = New Rectangle(1, 1, w, hp)
        _secondary.Bounds = New Rectangle(1, Math.Max(1, Height - 1 - hs), w, hs)
        _panel.Bounds = New Rectangle(1, 1 + hp, w, Math.Max(0, Height - 2 - hp - hs))
    End Sub

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        PlaceParts()
    End Sub

    Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
        PlaceParts()
        MyBase.OnLayout(levent)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
