' Serializable parameter object for importing a material structure into a budget work or a project
' work. The constructor chosen fixes the Tipo import kind and decides which identifiers are
' filled.
Option Compare Text
Option Explicit On
Option Strict On

<Serializable()> _
Public Class datosImportacionEstructuraMaterial
    Public dtImportacion As DataTable
    Public IDLineaMaterial As Int32
    Public IDCliente As String
    Public QPrevistaTrabajo As Double

    Public IDPresup As Int32
    Public IDObra As Int32
    Public IDTrabajo As Int32
    Public FechaInicioTrabajo As Nullable(Of Date)

    Public QUnidad As Double
    Public TipoMnto As BusinessEnum.enumTipoObra
    Friend Tipo As enumTipoImportacion

    'Campos auxiliares de importación 
    Friend IDMaterial As String
    ''' <summary>
    ''' These working values are not set by either constructor.
    ''' </summary>
    Friend Cantidad As Double
    Friend Expedible As Boolean
    Friend Facturable As Boolean
    Friend TipoFacturacion As Int32
    Public Enum enumTipoImportacion
        Presupuestos = 0
        Obras = 1
    End Enum


    ''' <summary>
    ''' Budget import: only IDPresup is set, so IDObra stays 0, FechaInicioTrabajo stays empty and
    ''' TipoMnto keeps its default.
    ''' </summary>
    Public Sub New(ByVal IDPresup As Int32, ByVal IDTrabajoPresup As Int32, _
                           ByVal IDLineaMaterial As Int32, _
                           ByVal QUnidad As Double, ByVal QPresupTrabajo As Double, ByVal dtImportacion As DataTable)
        Me.IDPresup = IDPresup
        Me.IDTrabajo = IDTrabajoPresup
        Me.IDLineaMaterial = IDLineaMaterial
        Me.QUnidad = QUnidad
        Me.QPrevistaTrabajo = QPresupTrabajo
        Me.dtImportacion = dtImportacion
        Me.Tipo = enumTipoImportacion.Presupuestos
    End Sub

    Public Sub New(ByVal IDObra As Int32, ByVal IDTrabajo As Int32, ByVal FechaInicioTrabajo As Date, ByVal IDLineaMaterial As Int32, ByVal QUnidad As Double, ByVal QPrevTrabajo As Double, ByVal dtImportacion As DataTable, Optional ByVal TipoMnto As BusinessEnum.enumTipoObra = Nothing)

        Me.IDObra = IDObra
        Me.IDTrabajo = IDTrabajo
        ' A Date of Nothing equals Date.MinValue, so passing it leaves FechaInicioTrabajo without
        ' a value instead of storing MinValue.
        If FechaInicioTrabajo <> Nothing Then
            Me.FechaInicioTrabajo = FechaInicioTrabajo
        End If
        Me.IDLineaMaterial = IDLineaMaterial
        Me.QUnidad = QUnidad
        Me.QPrevistaTrabajo = QPrevTrabajo
        Me.dtImportacion = dtImportacion
        Me.Tipo = enumTipoImportacion.Obras
        ' When the argument is omitted, TipoMnto takes the enum's zero value.
        Me.TipoMnto = TipoMnto
    End Sub
End Class
