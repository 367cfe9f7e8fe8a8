Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("EQfiltering.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property EQ_Filter_Background_7_2012() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("EQ_Filter_Background_7_2012"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
