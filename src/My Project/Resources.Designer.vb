Namespace My.Resources

    'Strongly typed access to the images in My Project/Resources.resx.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("deleter.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property floatingPanel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floatingPanel"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
