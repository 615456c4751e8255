Namespace My.Resources

    ''' <summary>
    ''' The program's pictures and icon, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("teb.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Capture() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Capture"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Circle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Circle"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Close"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ClosePic() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ClosePic"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ColorPanel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ColorPanel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Eraser() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Eraser"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Insert() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Insert"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lastpage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Lastpage"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Min() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Min"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Notes() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Notes"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OPTIONS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OPTIONS"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Online() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Online"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OnlineMgr() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OnlineMgr"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pen1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pen1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pre1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pre1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pre3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pre3"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rect1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rect1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StraighLine() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StraighLine"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SwitchForms() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SwitchForms"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SwitchFormsh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SwitchFormsh"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property back() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("back"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bg11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg11"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property embed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("embed"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fun() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fun"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lsw() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lsw"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property menu1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("menu1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property te1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("te1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property txt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("txt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property te7() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("te7"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
