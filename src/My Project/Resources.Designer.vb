Namespace My.Resources
    ' The images of My Project\Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WelleDor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property AddCus() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AddCus"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AddNew() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AddNew"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Close_Form() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Close_Form"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property New2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("New2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preview_f2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("preview_f2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
