Namespace My.Resources

    ''' <summary>The menu's images (blank placeholders: the art is missing).</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("SLLOTL.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property FormRunHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FormRunHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Annotation_New() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Annotation_New", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 終了() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("終了", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 設定() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("設定", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Music_Note_Single_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Music_Note_Single_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 画像() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("画像", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ActivityReports() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ActivityReports", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
