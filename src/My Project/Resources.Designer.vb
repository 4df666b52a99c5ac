Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LibraryToolbox.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _1273503676_68552189() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1273503676_68552189"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comlogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comlogo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property melvalialogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("melvalialogo"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
