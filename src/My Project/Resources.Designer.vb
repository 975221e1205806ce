Namespace My.Resources

    ''' <summary>
    ''' The images of the toolbar, the login form and the card forms. Each is a blank placeholder.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("enchanted.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property addnewcard() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addnewcard"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property newaccount() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("newaccount"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property new_offer() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("new_offer"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property twitter_logo_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("twitter_logo_1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addcredit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addcredit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property charge_cash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("charge_cash"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addpoints() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addpoints"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove_points() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove_points"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property submitvisit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("submitvisit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search_user() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("search_user"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shutdown() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shutdown"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property not_ready11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("not_ready11"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ready1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ready1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property enchanted_logo_final() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("enchanted_logo_final"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
