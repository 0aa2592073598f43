Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ValraRix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string: the Abbreviations page.
        '''</summary>
        Friend ReadOnly Property abbr() As String
            Get
                Return ResourceManager.GetString("abbr")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string: the working group's section of the About page.
        '''</summary>
        Friend ReadOnly Property aboutwg() As String
            Get
                Return ResourceManager.GetString("aboutwg")
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property cover() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cover"), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property favorite_gold() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("favorite_gold"), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property favorite_gray() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("favorite_gray"), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
