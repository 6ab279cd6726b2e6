' Declares serializable data carriers for the billing calculation: one for the run's settings and
' shared state, one for the values of a single rental line being billed (delivery notes, dates,
' quantities, price) and one for the constants used during the run. They hold no logic beyond the
' settings constructor, which fills only the date, filter, day, flags, risk mode and customer.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Services
Imports Cyrinex.Expertis.Engine.BL
#Region " Clases Auxiliares "

<Serializable()> _
Public Class dataConfigCalculoFacturacion

    Public FechaCalculo As Date
    Public f As Filter
    Public Dia As Integer
    Public TenerEnCuenta As Boolean
    Public OrdenesCerradas As Boolean
    Public CalculoRiesgo As enumomACalculoRiesgoCliente
    Public IDCliente As String
    Public ConstantesCalculo As dataConstantes
    Public dtVencimientos As DataTable
    Public infoCalculo As dataCalculoFacturacion
    ''' <summary>
    ''' infoAlbaran is created together with the object, while ConstantesCalculo, dtVencimientos and
    ''' infoCalculo start as Nothing until a caller assigns them.
    ''' </summary>
    Public infoAlbaran As New dataAlbaran
    Public IDContadorPrev As String
    Public LimiteOcupacionDiaria As Double
    ''' <summary>
    ''' Trabajo is not set by the constructor and stays False unless assigned.
    ''' </summary>
    Public Trabajo As Boolean = False

    ''' <summary>
    ''' filtro is stored as given, so later changes to that Filter object are seen through f.
    ''' </summary>
    Public Sub New(ByVal FechaCalculo As Date, ByVal filtro As Filter, ByVal Dia As Integer, ByVal TenerEnCuenta As Boolean, ByVal OrdenesCerradas As Boolean, Optional ByVal CalculoRiesgo As enumomACalculoRiesgoCliente = enumomACalculoRiesgoCliente.Trabajo, Optional ByVal IDCliente As String = "")
        Me.FechaCalculo = FechaCalculo
        Me.f = filtro
        Me.Dia = Dia
        Me.TenerEnCuenta = TenerEnCuenta
        Me.OrdenesCerradas = OrdenesCerradas
        Me.CalculoRiesgo = CalculoRiesgo
        Me.IDCliente = IDCliente
    End Sub

End Class

''' <summary>
''' No field is initialized here, so dates start at Date.MinValue, numbers at 0, flags at False and
''' strings at Nothing until a caller fills them.
''' </summary>
<Serializable()> _
Public Class dataCalculoFacturacion
    Public IDAlbaran As Integer
    Public NAlbaran As String
    Public IDLineaAlbaran As Integer
    Public IDAlbaranRetorno As Integer
    Public NAlbaranRetorno As String
    Public IDArticulo As String
    Public IDLineaAlbaranRetorno As Integer
    Public DescArticulo As String
    Public TipoFactAlquiler As Integer
    Public ConsumoAlquiler As Boolean
    Public Regalo As Boolean
    Public FechaVencimiento As Date
    Public FechaDesdeAlquiler As Date
    Public FechaHastaAlquiler As Date
    Public HoraAlquiler As Date
    Public HoraRetorno As Date
    Public FechaDesdeFacturar As Date
    Public FechaHastaFacturar As Date
    Public HoraDesdeFacturar As Date
    Public HoraHastaFacturar As Date
    Public QInterna As Double
    Public QTiempo As Double
    Public QTiempoIncidencias As Double
    Public QAFacturar As Double
    Public Precio As Double
    Public Dto1 As Double
    Public Importe As Double
    Public QContadorInicial As Double
    Public QContadorFinal As Double
    Public Seguimiento As String
    Public IDLineaMaterial As Integer
    Public IDTrabajo As Integer
    Public IDObra As Integer
    Public FacturarDiasMinimos As Boolean
    Public QRetornada As Double
End Class

''' <summary>
''' FechaCalculo here is separate from the field of the same name on dataConfigCalculoFacturacion;
''' nothing in these classes keeps the two in step.
''' </summary>
<Serializable()> _
Public Class dataConstantes
    Public FechaCalculo As Date
    Public LimiteHora As Date
    Public LimiteHoraRetorno As Date
    Public IDTipoConsumo As String
    Public IDTipoRetorno As String
    Public IDTipoSalida As String
End Class

#End Region
