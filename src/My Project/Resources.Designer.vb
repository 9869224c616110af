Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to the images in Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PriMieR.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' Background of the footer panel.
        ''' </summary>
        Friend ReadOnly Property header41() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("header41"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
