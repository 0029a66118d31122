Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("My_Movie_Library.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property rating0() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rating0", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rating0_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rating0_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rating1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rating1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cover() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cover", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cover2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cover2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property splash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("splash", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _next() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_next", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property backup2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("backup2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_pencil_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_pencil_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property done1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("done1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gear_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gear_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property label_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("label_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property network_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("network_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paly_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paly_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property photo_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("photo_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("play2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play21() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("play21", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property restore2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("restore2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search__2_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search__2_", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user1_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user1_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property video_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("video_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
