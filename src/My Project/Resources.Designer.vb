Namespace My.Resources

    ''' <summary>
    ''' The program's own pictures, from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ComSwitcherII.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property connect2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("connect2"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
