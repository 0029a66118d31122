' Stand-in for the outside ComponentFactory.Krypton.Toolkit library, written from the program's callers:
' the simple Krypton controls, each the nearest System.Windows.Forms control plus the Krypton members
' (Values, StateCommon, ...) the designers set.

''' <summary>Values of a button, label, check box or radio button: its Text.</summary>
Public Class ContentValues
    Private ReadOnly _owner As Control

    Friend Sub New(owner As Control)
        _owner = owner
    End Sub

    Public Property Text As String
        Get
            Return _owner.Text
        End Get
        Set(value As String)
            _owner.Text = value
        End Set
    End Property
End Class

Friend Module Styling
    ''' <summary>Shows a button's StateCommon: Back.Image beside the text.</summary>
    Friend Sub ApplyButtonStyle(button As ButtonBase, style As PaletteTriple)
        If style.Back.Image IsNot Nothing Then
            Dim onRight As Boolean = style.Back.ImageStyle = PaletteImageStyle.CenterRight OrElse style.Back.ImageStyle = PaletteImageStyle.RightTopNoClip
            button.Image = style.Back.Image
            button.ImageAlign = If(onRight, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
            button.TextImageRelation = If(onRight, TextImageRelation.TextBeforeImage, TextImageRelation.ImageBeforeText)
        End If
    End Sub
End Module

Public Class KryptonForm
    Inherits Form

    Private ReadOnly _buttonSpecs As ButtonSpecCollection(Of ButtonSpecAny)

    Public Sub New()
        _buttonSpecs = New ButtonSpecCollection(Of ButtonSpecAny)(AddressOf AddButtonSpec)
    End Sub

    ''' <summary>
    ''' Caption buttons. The stand-in shows them in the top right corner of the window, over the
    ''' primary heading of a KryptonHeaderGroup placed there, which keeps that room free.
    ''' </summary>
    Public ReadOnly Property ButtonSpecs As ButtonSpecCollection(Of ButtonSpecAny)
        Get
            Return _buttonSpecs
        End Get
    End Property

    Private Sub AddButtonSpec(spec As ButtonSpecAny)
        spec.Button.Size = New Size(22, 22)
        spec.Button.BackColor = Color.FromArgb(201, 224, 255)
        ' Krypton draws ButtonSpecs in the form's own caption bar, but this stub adds each spec's
        ' button to the client area as a 22 by 22 child control. OnLayout then stacks them right
        ' to left from 4 pixels inside the right edge. On a form 300 wide, two buttons sit at x
        ' 274 and 252. A header group at the top that reaches 300 then reserves 48.
        Controls.Add(spec.Button)
        spec.Button.BringToFront()
    End Sub

    Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
        MyBase.OnLayout(levent)
        If _buttonSpecs Is Nothing Then Return ' a layout during the base constructor
        Dim x As Integer = ClientSize.Width - 4
        For Each spec As ButtonSpecAny In _buttonSpecs
            x -= spec.Button.Width
            spec.Button.Location = New Point(x, 3)
        Next
        For Each c As Control In Controls
            If TypeOf c Is KryptonHeaderGroup Then
                DirectCast(c, KryptonHeaderGroup).ReservedRight = If(c.Top <= 2 AndAlso c.Right > x, c.Right - x, 0)
            End If
        Next
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        For Each spec As ButtonSpecAny In _buttonSpecs
            spec.Button.BringToFront()
        Next
        MyBase.OnLoad(e)
    End Sub
End Class

Public Class KryptonButton
    Inherits Button

    Private ReadOnly _values As ContentValues
    Private ReadOnly _stateCommon As PaletteTriple

    Public Sub New()
        _values = New ContentValues(Me)
        _stateCommon = New PaletteTriple(Sub() ApplyButtonStyle(Me, _stateCommon))
    End Sub

    Public ReadOnly Property Values As ContentValues
        Get
            Return _values
        End Get
    End Property

    Public ReadOnly Property StateCommon As PaletteTriple
        Get
            Return _stateCommon
        End Get
    End Property
End Class

''' <summary>A button that opens its ContextMenuStrip below itself when clicked.</summary>
Public Class KryptonDropButton
    Inherits KryptonButton

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        If ContextMenuStrip IsNot Nothing Then
            ContextMenuStrip.Show(Me, New Point(0, Height))
        End If
    End Sub

    Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
        MyBase.OnPaint(pevent)
        Dim x As Integer = Width - 12, y As Integer = Height \ 2 - 1
        pevent.Graphics.FillPolygon(SystemBrushes.ControlText, {New Point(x, y), New Point(x + 7, y), New Point(x + 3, y + 4)})
    End Sub
End Class

Public Class KryptonLabel
    Inherits Label

    Private ReadOnly _values As ContentValues
    Private ReadOnly _stateCommon As PaletteContent
    Private _labelStyle As LabelStyle

    Public Sub New()
        AutoSize = True
        _values = New ContentValues(Me)
        _stateCommon = New PaletteContent(AddressOf ApplyStyle)
    End Sub

    Public ReadOnly Property Values As ContentValues
        Get
            Return _values
        End Get
    End Property

    Public ReadOnly Property StateCommon As PaletteContent
        Get
            Return _stateCommon
        End Get
    End Property

    ''' <summary>TitleControl shows the text larger and bold.</summary>
    Public Property LabelStyle As LabelStyle
        Get
            Return _labelStyle
        End Get
        Set(value As LabelStyle)
            _labelStyle = value
            If value = LabelStyle.TitleControl Then Font = New Font(Font.FontFamily, 12, FontStyle.Bold)
        End Set
    End Property

    Private Sub ApplyStyle()
        If _stateCommon.ShortText.Font IsNot Nothing Then Font = _stateCommon.ShortText.Font
        If Not _stateCommon.ShortText.Color1.IsEmpty Then ForeColor = _stateCommon.ShortText.Color1
    End Sub
End Class

Public Class KryptonTextBox
    Inherits TextBox

    Private ReadOnly _stateCommon As PaletteTriple

    Public Sub New()
        _stateCommon = New PaletteTriple(Sub() If Not _stateCommon.Back.Color1.IsEmpty Then BackColor = _stateCommon.Back.Color1)
    End Sub

    Public ReadOnly Property StateCommon As PaletteTriple
        Get
            Return _stateCommon
        End Get
    End Property
End Class

Public Class KryptonComboBox
    Inherits ComboBox
    Implements ISupportInitialize

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>A DateTimePicker; with ShowCheckBox its check box sets Checked as usual.</summary>
Public Class KryptonDateTimePicker
    Inherits DateTimePicker

    ''' <summary>Kept only: the calendar shows the real today.</summary>
    Public Property CalendarTodayDate As Date = Date.Today

    ''' <summary>Sets Value (callers set a Date).</summary>
    Public WriteOnly Property ValueNullable As Object
        Set(value As Object)
            ' Krypton's ValueNullable also has a getter and accepts null or DBNull to show no
            ' date, but this stub is write-only and passes every value through CDate.
            Me.Value = CDate(value)
        End Set
    End Property
End Class

Public Class KryptonCheckBox
    Inherits CheckBox

    Private ReadOnly _values As ContentValues

    Public Sub New()
        AutoSize = True
        _values = New ContentValues(Me)
    End Sub

    Public ReadOnly Property Values As ContentValues
        Get
            Return _values
        End Get
    End Property
End Class

Public Class KryptonRadioButton
    Inherits RadioButton

    Private ReadOnly _values As ContentValues

    Public Sub New()
        AutoSize = True
        _values = New ContentValues(Me)
    End Sub

    Public ReadOnly Property Values As ContentValues
        Get
            Return _values
        End Get
    End Property
End Class

Public Class KryptonListBox
    Inherits ListBox
End Class

Public Class KryptonCheckedListBox
    Inherits CheckedListBox
End Class

Public Class KryptonNumericUpDown
    Inherits NumericUpDown
End Class

Public Class KryptonPanel
    Inherits Panel
    Implements ISupportInitialize

    Private ReadOnly _stateCommon As PaletteBack

    Public Sub New()
        _stateCommon = New PaletteBack(Sub() If Not _stateCommon.Color1.IsEmpty Then BackColor = _stateCommon.Color1)
    End Sub

    ''' <summary>Color1 is the panel's BackColor.</summary>
    Public ReadOnly Property StateCommon As PaletteBack
        Get
            Return _stateCommon
        End Get
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>Holds the global palette; the stand-in draws every palette the same.</summary>
Public Class KryptonManager
    Inherits Component

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    ''' <summary>
    ''' Krypton applies the chosen global palette to its controls, but this stub only stores the
    ''' value and draws nothing differently.
    ''' </summary>
    Public Property GlobalPaletteMode As PaletteModeManager
End Class
