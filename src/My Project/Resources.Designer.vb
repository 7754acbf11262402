Namespace My.Resources

    ''' <summary>
    ''' The images in Resources.resx: blank placeholders in place of the program's art.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ChapFactor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property icons8_add_receipt_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_add_receipt_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_purchase_order_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_purchase_order_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_settings_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_settings_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_add_product_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_add_product_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_add_user_male_skin_type_7_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_add_user_male_skin_type_7_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_lock_48__1_() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_lock_48__1_"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_backup_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_backup_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_info_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_info_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icons8_shutdown_48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icons8_shutdown_48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("back"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit3"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add316() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add316"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property back16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("back16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property switch16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("switch16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ok16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dimport24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dimport24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dexport24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dexport24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("printer"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
