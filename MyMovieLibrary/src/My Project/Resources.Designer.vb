Namespace My.Resources

    ''' <summary>The program's images; every one is a blank placeholder until its art is supplied.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("My_Movie_Library.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _next() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_next", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addfolder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addfolder", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property backup() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("backup", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_donateCC_LG() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_donateCC_LG", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel", resourceCulture), System.Drawing.Bitmap)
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

        Friend ReadOnly Property del() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("del", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_16", resourceCulture), System.Drawing.Bitmap)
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

        Friend ReadOnly Property downarrow1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("downarrow1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property export_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("export_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imdb6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imdb6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property import_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("import_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property network_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("network_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property photo_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("photo_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("play", resourceCulture), System.Drawing.Bitmap)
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

        Friend ReadOnly Property restore() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("restore", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search__2_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search__2_", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property splash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("splash", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tools() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tools", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property uparrow1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("uparrow1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property update_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("update_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property video_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("video_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
