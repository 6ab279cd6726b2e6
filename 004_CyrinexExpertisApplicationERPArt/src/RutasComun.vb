''' <summary>
''' What the route screens (FrmOperacionInterna) ask of the session and of production: the
''' restrictions the user's groups put on an entity, and an operation time in hours.
''' </summary>
Public Module RutasComun

    ''' <summary>The restrictions of the session's user on one entity.</summary>
    Public Class DataRestriccionesEntidad
        Public Restriccion As EntityRestriction
        ''' <summary>The user may not change the entity's records (DenyUpdate).</summary>
        Public ReadOnly Property DenegadoModificacion() As Boolean
            Get
                Return (Restriccion And EntityRestriction.DenyUpdate) = EntityRestriction.DenyUpdate
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The restrictions the session holds for the entity Entidad (the groups' tbGrupoEntidad rows
    ''' the login read); none when the session has none for it.
    ''' </summary>
    Public Function GetPermisosEntidad(ByVal Entidad As String) As DataRestriccionesEntidad
        Dim Permisos As New DataRestriccionesEntidad
        If Not ExpertisApp.SessionDescriptor Is Nothing AndAlso Not ExpertisApp.SessionDescriptor.Security Is Nothing _
           AndAlso ExpertisApp.SessionDescriptor.Security.ContainsKey(Entidad) Then
            Permisos.Restriccion = CType(ExpertisApp.SessionDescriptor.Security(Entidad), EntitySecurity).Restriction
        End If
        Return Permisos
    End Function

    ''' <summary>A time in the unit UDTiempo expressed in hours (081 GeneralProduccion.TiempoOperacion).</summary>
    Public Function TiempoOperacion(ByVal Tiempo As Double, ByVal UDTiempo As enumstdUdTiempo) As Double
        Return ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Produccion.GeneralProduccion.DataTiempoOper, Double)(AddressOf Cyrinex.Expertis.Business.Produccion.GeneralProduccion.TiempoOperacion, New Cyrinex.Expertis.Business.Produccion.GeneralProduccion.DataTiempoOper(Tiempo, UDTiempo))
    End Function

End Module
