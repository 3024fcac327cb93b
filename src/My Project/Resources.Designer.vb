Namespace My.Resources

    ''' <summary>
    '''   The project's resources (My Project/Resources.resx), read through My.Resources.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Easy_Symbian_Suite.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property exit16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exit16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sitoweb16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sitoweb16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property informazioni16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("informazioni16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property img() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("img"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property image() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("image"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property salva16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("salva16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ELC() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ELC"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kviu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kviu"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AQUA_ICONS_DRIVE_UTILITIES_HD() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AQUA_ICONS_DRIVE_UTILITIES_HD"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AQUA_ICONS_APPLICATION_ICONOGRAPHERX() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AQUA_ICONS_APPLICATION_ICONOGRAPHERX"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EMCIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EMCIcon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EME_Icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EME_Icon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ewc() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ewc"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ESSC5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ESSC5"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Applications_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Applications_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lingua() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lingua"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ESC_Icon48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ESC_Icon48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ELWE_Icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ELWE_Icon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ESS_Prot() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ESS_Prot"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property bmconv() As Byte()
            Get
                Return CType(ResourceManager.GetObject("bmconv"), Byte())
            End Get
        End Property

        Friend ReadOnly Property bmfconv() As Byte()
            Get
                Return CType(ResourceManager.GetObject("bmfconv"), Byte())
            End Get
        End Property

        Friend ReadOnly Property BmpAnimScrPlugin() As Byte()
            Get
                Return CType(ResourceManager.GetObject("BmpAnimScrPlugin"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Loghi() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Loghi"), Byte())
            End Get
        End Property

        Friend ReadOnly Property makesis() As Byte()
            Get
                Return CType(ResourceManager.GetObject("makesis"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Rar() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Rar"), Byte())
            End Get
        End Property

        Friend ReadOnly Property sis() As Byte()
            Get
                Return CType(ResourceManager.GetObject("sis"), Byte())
            End Get
        End Property
    End Module
End Namespace
