' Holds the data used to post a predefined journal entry. DataSimulacionContableInfoPredefinido is
' built from a predefined entry id, a posting date and an entry type, and always passes
' contAsientoPredefinido as its posting kind. DataPrcContabilizacionAsientoPredefinido is built
' from that object and takes the same three values. AsientoCabPredefinido is an entry header that
' adds the predefined entry id.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class AsientoCabPredefinido
    Inherits AsientoCab

    Public IDAsientoPredefinido As String
    ''' <summary>
    ''' Not set by the constructor, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public AsientoOrigen As DataTable

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDAsientoPredefinido As String, ByVal IDTipoApunte As enumDiarioTipoApunte)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
        Me.IDAsientoPredefinido = IDAsientoPredefinido

    End Sub

End Class

<System.Serializable()> _
Public Class DataPrcContabilizacionAsientoPredefinido
    Inherits DataPrcContabilizacion

    Public IDAsientoPredefinido As String
    Public IDTipoApunte As enumDiarioTipoApunte

    Public Sub New(ByVal data As DataSimulacionContableInfoPredefinido)
        MyBase.New(data)
        Me.IDAsientoPredefinido = data.IDAsientoPredefinido
        Me.IDTipoApunte = data.IDTipoApunte
        ' Assigned after MyBase.New(data), so this date replaces any date the base constructor
        ' set.
        Me.FechaApunte = data.FechaApunte

    End Sub

End Class

<System.Serializable()> _
Public Class DataSimulacionContableInfoPredefinido
    Inherits DataSimulacionContableInfo

    Public IDAsientoPredefinido As String
    Public IDTipoApunte As enumDiarioTipoApunte

    Public Sub New(ByVal IDAsientoPredefinido As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte)

        ' The posting kind is fixed here, so callers cannot pick another kind.
        MyBase.New(Business.BusinessEnum.enumTipoContabilizacion.contAsientoPredefinido)
        Me.IDAsientoPredefinido = IDAsientoPredefinido
        Me.IDTipoApunte = IDTipoApunte
        Me.FechaApunte = FechaApunte

    End Sub

End Class
