''' <summary>
''' Predefined observations (tbMaestroObservacion: IDObservacion, DescObservacion, Entidad): texts
''' that the notes of an entity's records can take (CommonClasses' FormularioTexto), kept by 118's
''' MntoObservacion.
''' </summary>
Public Class Observacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroObservacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The program's entities (xEntity.Entidad, in name order), those an observation may belong to.</summary>
    <Task()> Public Shared Function ObtenerxEntidades(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return AdminData.GetData("xEntity", CType(Nothing, IFilter), "Entidad", "Entidad", False, True)
    End Function
End Class
