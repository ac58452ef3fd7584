Namespace My.Resources
    ''' <summary>
    ''' The network pictures of My Project/Resources.resx, for Form1's PictureBox1-4.
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Impedanztransformation_Z2Z.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property C0L0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C0L0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C0Lp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("C0Lp"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CpCs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CpCs"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CpLs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CpLs"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CsCp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CsCp"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CsL0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CsL0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CsLp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CsLp"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property L0C0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("L0C0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property L0Cp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("L0Cp"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LpCs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LpCs"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LpLs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LpLs"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LsC0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LsC0"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LsCp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LsCp"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LsLp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LsLp"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
