Namespace My.Resources

    ''' <summary>
    ''' The program's own icon and splash image, read from Resources.resx.
    ''' </summary>
    Friend Module Resources
        Private ResMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If ResMan Is Nothing Then ResMan = New Global.System.Resources.ResourceManager("yGen2.Resources", GetType(Resources).Assembly)
                Return ResMan
            End Get
        End Property

        Friend ReadOnly Property yGen_16() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("yGen_16"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property yGen2Splash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("yGen2Splash"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
