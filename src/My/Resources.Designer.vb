Namespace My.Resources

    ' Images of the program; the art is missing, so each is a blank placeholder.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("NumberPDF.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PDF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PDF", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SPRAVKA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SPRAVKA", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property [EXIT]() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EXIT", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OPEN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OPEN", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SAVE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SAVE", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SAVE_AS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SAVE_AS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLOSE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLOSE", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DOWN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DOWN", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UP() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UP", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MINUS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MINUS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PLUS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PLUS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LEFT() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LEFT", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RIGHT() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RIGHT", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OTOBRAZIT() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OTOBRAZIT", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
