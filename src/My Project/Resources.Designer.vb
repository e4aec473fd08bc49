Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Ixnemex.AlfaOneInstaller.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Cancel_Red_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_Red_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crw32_1() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("crw32_1"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Download_Blue_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Download_Blue_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder_Yellow_Win11_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder_Yellow_Win11_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Microsoft_Net_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Microsoft_Net_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Play_Blue_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Play_Blue_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property QR_Code_Black_64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("QR_Code_Black_64"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh_Blue_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh_Blue_24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sign_Pen_Blue_64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sign_Pen_Blue_64"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sql_Server_Red_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sql_Server_Red_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tick_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tick_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tick_Green_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Tick_Green_16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Truck_Small_64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Truck_Small_64"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VM_Ware_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VM_Ware_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WasteBasket_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WasteBasket_24"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WasteBasket_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WasteBasket_32"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
