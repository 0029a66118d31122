' Stand-in for the outside ComponentFactory.Krypton.Toolkit library, written from the program's callers:
' the enums the designers name and the nested style objects (StateCommon...) they set. Each style
' object tells its owning control when a value changes, so the control can show it.

<Flags()> Public Enum PaletteDrawBorders
    Top = 1
    Bottom = 2
    Left = 4
    Right = 8
End Enum

Public Enum HeaderStyle
    Secondary
End Enum

Public Enum PaletteImageStyle
    TileFlipY
    CenterLeft
    CenterRight
    TopLeft
    LeftTopNoClip
    RightTopNoClip
End Enum

Public Enum ButtonCheckState
    Unchecked
    Checked
End Enum

Public Enum LabelStyle
    BoldControl
    TitleControl
End Enum

Public Enum PaletteColorStyle
    Dashed
End Enum

Public Enum PaletteModeManager
    ProfessionalSystem
    Office2010Blue
    Office2010Silver
End Enum

Public Enum PaletteBackStyle
    ControlClient
End Enum

''' <summary>Base of the style objects: calls its owner's update when a value is set.</summary>
Public MustInherit Class PaletteObject
    Friend ReadOnly Changed As Action

    Friend Sub New(changed As Action)
        Me.Changed = changed
    End Sub

    Protected Sub OnChanged()
        If Changed IsNot Nothing Then Changed()
    End Sub
End Class

''' <summary>Background: Color1, Image and ImageStyle.</summary>
Public Class PaletteBack
    Inherits PaletteObject

    Private _color1 As Color = Color.Empty
    Private _image As Image
    Private _imageStyle As PaletteImageStyle

    Friend Sub New(changed As Action)
        MyBase.New(changed)
    End Sub

    Public Property Color1 As Color
        Get
            Return _color1
        End Get
        Set(value As Color)
            _color1 = value
            OnChanged()
        End Set
    End Property

    Public Property Image As Image
        Get
            Return _image
        End Get
        Set(value As Image)
            _image = value
            OnChanged()
        End Set
    End Property

    Public Property ImageStyle As PaletteImageStyle
        Get
            Return _imageStyle
        End Get
        Set(value As PaletteImageStyle)
            _imageStyle = value
            OnChanged()
        End Set
    End Property
End Class

''' <summary>Border: which sides are drawn (kept; the stand-in draws the plain control border).</summary>
Public Class PaletteBorder
    Inherits PaletteObject

    Friend Sub New(changed As Action)
        MyBase.New(changed)
    End Sub

    Public Property DrawBorders As PaletteDrawBorders
End Class

''' <summary>Short text of a content: Font and Color1 (ColorStyle is kept only).</summary>
Public Class PaletteContentText
    Inherits PaletteObject

    Private _font As Font
    Private _color1 As Color = Color.Empty

    Friend Sub New(changed As Action)
        MyBase.New(changed)
    End Sub

    Public Property Font As Font
        Get
            Return _font
        End Get
        Set(value As Font)
            _font = value
            OnChanged()
        End Set
    End Property

    Public Property Color1 As Color
        Get
            Return _color1
        End Get
        Set(value As Color)
            _color1 = value
            OnChanged()
        End Set
    End Property

    Public Property ColorStyle As PaletteColorStyle
End Class

''' <summary>Content: Padding (-1 meaning the default) and ShortText.</summary>
Public Class PaletteContent
    Inherits PaletteObject

    Private _padding As New Padding(-1)
    Private ReadOnly _shortText As PaletteContentText

    Friend Sub New(changed As Action)
        MyBase.New(changed)
        _shortText = New PaletteContentText(changed)
    End Sub

    Public Property Padding As Padding
        Get
            Return _padding
        End Get
        Set(value As Padding)
            _padding = value
            OnChanged()
        End Set
    End Property

    Public ReadOnly Property ShortText As PaletteContentText
        Get
            Return _shortText
        End Get
    End Property

    ''' <summary>The padding with the -1 (default) sides replaced by the given default.</summary>
    Friend Function PaddingOr(defaultValue As Integer) As Padding
        Return New Padding(If(_padding.Left < 0, defaultValue, _padding.Left), If(_padding.Top < 0, defaultValue, _padding.Top),
                           If(_padding.Right < 0, defaultValue, _padding.Right), If(_padding.Bottom < 0, defaultValue, _padding.Bottom))
    End Function
End Class

''' <summary>Back, Border and Content of a button, text box or heading.</summary>
Public Class PaletteTriple
    Inherits PaletteObject

    Private ReadOnly _back As PaletteBack
    Private ReadOnly _border As PaletteBorder
    Private ReadOnly _content As PaletteContent

    Friend Sub New(changed As Action)
        MyBase.New(changed)
        _back = New PaletteBack(changed)
        _border = New PaletteBorder(changed)
        _content = New PaletteContent(changed)
    End Sub

    Public ReadOnly Property Back As PaletteBack
        Get
            Return _back
        End Get
    End Property

    Public ReadOnly Property Border As PaletteBorder
        Get
            Return _border
        End Get
    End Property

    Public ReadOnly Property Content As PaletteContent
        Get
            Return _content
        End Get
    End Property
End Class

''' <summary>StateCommon of a KryptonHeaderGroup: the back of its panel and its primary heading.</summary>
Public Class PaletteHeaderGroup
    Inherits PaletteObject

    Private ReadOnly _back As PaletteBack
    Private ReadOnly _headerPrimary As PaletteTriple

    Friend Sub New(changed As Action)
        MyBase.New(changed)
        _back = New PaletteBack(changed)
        _headerPrimary = New PaletteTriple(changed)
    End Sub

    Public ReadOnly Property Back As PaletteBack
        Get
            Return _back
        End Get
    End Property

    Public ReadOnly Property HeaderPrimary As PaletteTriple
        Get
            Return _headerPrimary
        End Get
    End Property
End Class

''' <summary>StateCommon of a KryptonDataGridView: Background.Color1 and BackStyle.</summary>
Public Class PaletteDataGridView
    Inherits PaletteObject

    Private ReadOnly _background As PaletteBack

    Friend Sub New(changed As Action)
        MyBase.New(changed)
        _background = New PaletteBack(changed)
    End Sub

    Public ReadOnly Property Background As PaletteBack
        Get
            Return _background
        End Get
    End Property

    Public Property BackStyle As PaletteBackStyle
End Class
