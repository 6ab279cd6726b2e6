' The vineyard screen's (005 BdgFinca) masters and lines, one entity a table.

''' <summary>The photos of a vineyard (tbBdgFincaFoto: IDFoto, IDFinca, DescFoto, the image Foto), shown by 005's frmFoto.</summary>
Public Class BdgFincaFoto
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaFoto")
    End Sub
End Class

''' <summary>The clones of the vineyard's variety it is planted with (tbBdgFincaClonVariedad: IDFinca, IDClonVariedad, Superficie, Porcentaje).</summary>
Public Class BdgFincaClonVariedad
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaClonVariedad")
    End Sub
End Class

''' <summary>The municipalities a vineyard lies in (tbBdgFincaMunicipio: IDFinca, IDMunicipio, Superficie, Porcentaje).</summary>
Public Class BdgFincaMunicipio
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaMunicipio")
    End Sub
End Class

''' <summary>The suppliers a vineyard's harvest is billed to (tbBdgFincaProveedor: IDFinca, IDProveedor, Porcentaje).</summary>
Public Class BdgFincaProveedor
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaProveedor")
    End Sub
End Class

''' <summary>The cadastral parcels of a vineyard (tbBdgFincaCatastro).</summary>
Public Class BdgFincaCatastro
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaCatastro")
    End Sub
End Class

''' <summary>The investments made in a vineyard (tbBdgFincaInversion: date, amount, text).</summary>
Public Class BdgFincaInversion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaInversion")
    End Sub
End Class

''' <summary>A working vineyard's SIGPAC vineyards (tbBdgFincaSigpac: IDFinca the working one, IDFincaSigPac, Porcentaje).</summary>
Public Class BdgFincaSigpac
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaSigpac")
    End Sub
End Class

''' <summary>Stoniness of a vineyard's soil (tbBdgFincaPedregosidad).</summary>
Public Class BdgFincaPedregosidad
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaPedregosidad")
    End Sub
End Class

''' <summary>Relief of a vineyard (tbBdgFincaRelieve).</summary>
Public Class BdgFincaRelieve
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaRelieve")
    End Sub
End Class

''' <summary>Rootstocks (tbBdgFincaPortaInjerto).</summary>
Public Class BdgFincaPortaInjerto
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaPortaInjerto")
    End Sub
End Class

''' <summary>Pruning systems (tbBdgFincaPoda).</summary>
Public Class BdgFincaPoda
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaPoda")
    End Sub
End Class

''' <summary>Orientations of the rows (tbBdgFincaOrientacion).</summary>
Public Class BdgFincaOrientacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaOrientacion")
    End Sub
End Class

''' <summary>Exposures of a vineyard (tbBdgFincaExposicion).</summary>
Public Class BdgFincaExposicion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgFincaExposicion")
    End Sub
End Class
