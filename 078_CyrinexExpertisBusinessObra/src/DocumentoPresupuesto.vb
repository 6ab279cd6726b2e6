' Specializes DocumentoPrevistos for budget documents by telling the base class which entities and
' key columns to use. Each Entidad override returns the class name of an ObraPresup or
' ObraTrabajoPresup entity type, and the base class works against those names. The two key
' overrides give IDPresup for the header and IDTrabajoPresup for the work lines. The constructors
' add no logic of their own and forward straight to the base class.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero

Public Class DocumentoPresupuesto
    Inherits DocumentoPrevistos

#Region " Sobrecargas de valores constantes "
    Public Overrides Function EntidadCabecera() As String
        ' GetType(...).Name yields the bare class name, so renaming an entity class changes the
        ' entity string the base receives.
        Return GetType(ObraPresupCabecera).Name
    End Function

    Public Overrides Function EntidadCaracteristicas() As String
        Return GetType(ObraPresupCaracteristica).Name
    End Function

    Public Overrides Function EntidadTrabajos() As String
        Return GetType(ObraTrabajoPresup).Name
    End Function

    Public Overrides Function EntidadMateriales() As String
        Return GetType(ObraPresupMaterial).Name
    End Function

    Public Overrides Function EntidadMOD() As String
        Return GetType(ObraPresupMOD).Name
    End Function

    Public Overrides Function EntidadCentros() As String
        Return GetType(ObraPresupCentro).Name
    End Function

    Public Overrides Function EntidadGastos() As String
        Return GetType(ObraPresupGasto).Name
    End Function

    Public Overrides Function EntidadVarios() As String
        Return GetType(ObraPresupVarios).Name
    End Function

    Public Overrides Function EntidadMedicion() As String
        Return GetType(ObraPresupMedicion).Name
    End Function

    Public Overrides Function PrimaryKeyCab() As String()
        ' Single-column key. A new array is built on each call, so a caller that alters it affects
        ' no later call.
        Return New String() {"IDPresup"}
    End Function

    Public Overrides Function PrimaryKeyTrabajos() As String()
        Return New String() {"IDTrabajoPresup"}
    End Function

#End Region

#Region " Constructores "

    ''' <summary>
    ''' Builds the document from an existing header and service provider, handed unchanged to the
    ''' base.
    ''' </summary>
    Public Sub New(ByVal Cabecera As Negocio.Cabecera, ByVal services As BusinessProcesses.ServiceProvider)
        MyBase.new(Cabecera, services)
    End Sub

    Public Sub New(ByVal UpdtPkg As UpdatePackage)
        MyBase.New(UpdtPkg)
    End Sub

    ''' <summary>
    ''' ParamArray lets callers pass key values directly, e.g. New DocumentoPresupuesto(idPresup),
    ''' which reaches the base as a one-element array.
    ''' </summary>
    Public Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(PrimaryKey)
    End Sub

#End Region

End Class
