Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The project's resources (My.Resources): the images its forms show.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Cyrinex.Expertis.Application.ERP.ImportacionDatos.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>The folder button's image (frmParametrizacion).</summary>
        Friend ReadOnly Property folder_view() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_view"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
