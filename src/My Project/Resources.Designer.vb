Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  The card faces are looked up by name through this manager, as "TwoOfDiamonds" to "AceOfSpades".
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MinnesotaWhist.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property CardBack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBack"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardBackN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBackN"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardBackEast() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBackEast"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardBackWest() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CardBackWest"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CardSound() As Byte()
            Get
                Return CType(ResourceManager.GetObject("CardSound"), Byte())
            End Get
        End Property

        Friend ReadOnly Property ShuffleSound() As Byte()
            Get
                Return CType(ResourceManager.GetObject("ShuffleSound"), Byte())
            End Get
        End Property

        Friend ReadOnly Property MinnisotaWhistRules() As String
            Get
                Return ResourceManager.GetString("MinnisotaWhistRules")
            End Get
        End Property

    End Module

End Namespace
