Namespace My.Resources

    '强类型资源类，用于查找按钮图片
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MentorBob5.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property b_stop1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_stop1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SearchBtn() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SearchBtn"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property b_home3d() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("b_home3d"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NavRefresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NavRefresh"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NavForward() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NavForward"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NavBack() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NavBack"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GoButton() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GoButton"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
