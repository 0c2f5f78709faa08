Namespace My.Resources

    ''' <summary>
    ''' The project's own resources, kept in My Project\Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Mohaa_Menu_Editor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>Panel1's backdrop behind the menu.</summary>
        Friend ReadOnly Property Menu_back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Menu_back"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
