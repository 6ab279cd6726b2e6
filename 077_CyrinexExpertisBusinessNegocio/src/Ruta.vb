''' <summary>
''' The operations of the routes (tbRuta, keyed by IDRutaOp): the route IDRuta of an article
''' (IDArticulo) or a route type (IDTipoRuta), in Secuencia order, each with its operation, centre,
''' times and units, factors and cycle data; a work order copies them as its operations.
''' </summary>
Public Class Ruta
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRuta"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class

''' <summary>The alternative centres of a route operation (tbRutaAlternativo, keyed by ID): IDRutaOp done at IDCentro.</summary>
Public Class RutaAlternativo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRutaAlternativo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class

''' <summary>The tools a route operation needs (tbRutaUtillaje): IDRutaOp, IDUtillaje, Texto, Critico.</summary>
Public Class RutaUtillaje
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRutaUtillaje"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class

''' <summary>The tools of a route operation when done at an alternative centre (tbRutaUtillajeAlternativo): ID of the alternative, IDRutaOp, IDUtillaje.</summary>
Public Class RutaUtillajeAlternativo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRutaUtillajeAlternativo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
