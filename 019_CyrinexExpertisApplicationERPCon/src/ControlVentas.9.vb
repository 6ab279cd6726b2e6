' Declares types used by the ControlVentas sales screen: two enumerations and a delegate nested in
' that class, plus ClsTPVInfo, a plain holder of public fields with no logic. Option Compare Text
' makes string comparisons and Like in this file ignore case.
Option Compare Text

#Region "Imports"

Imports System.IO.Ports
Imports System.Xml.Serialization
Imports System.Drawing.Printing
Imports System.Data.DataTableExtensions
Imports System.Data.DataRow
Imports System.Data.SqlTypes

Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.TPV.ImportaDatos
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
#End Region

#Region "ClsTPVInfo library"


Partial Public Class ControlVentas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


#Region "Properties"
    Public Enum ConectionImageIndex
        StandBy = 0
        Conectado = 1
        Desconectado = 2
        ''' <summary>
        ''' SinConexion takes Desconectado's value, so both are 2 and compare equal; a Select Case
        ''' cannot tell them apart.
        ''' </summary>
        SinConexion = Desconectado
    End Enum

    Private Delegate Sub InvokeDelegateConnectionState(ByVal IsConnected As Boolean)

#End Region

#Region "Enumerated Type"
    ' Posibles modos de la ventana de ControlVentas
    Private Enum ModoVentana
        ''' <summary>
        ''' Inicio is 0, so an unassigned ModoVentana variable or field starts as Inicio.
        ''' </summary>
        Inicio
        NuevaModifVta
        Cobrado
        Facturado
        Bloqueo
        BloqueoCargaVta
        ' The names the screen's other version uses.
        InicioVentana = Inicio
        BloqueoVentana = Bloqueo
    End Enum

#End Region


End Class

Public Class ClsTPVInfo

    ''' <summary>
    ''' DrCabecera and DtLineas start as Nothing, so callers must check for Nothing before reading
    ''' them.
    ''' </summary>
    Public DrCabecera As DataRow = Nothing

    Public DtLineas As DataTable = Nothing

    Public Caja As String

    Public CentroGestion As String
    Public DescCentroGestion As String
    Public DescTipoDocumento As String

    Public Vendedor As String

    Public EstadoFactura As String

    ''' <summary>
    ''' Held as a Double defaulting to 0, so values derived from it can carry binary rounding error.
    ''' </summary>
    Public DtoProntoPago As Double

    Public TipoLinea As String

    Public IDRecurso As String

    Public OptionButtons As Boolean
    Public OptionCajaActiva As Boolean
    Public OptionTicket As Boolean
    Public OptionVisor As Boolean

    Public ModoTienda As Boolean
    Public ModoTicket As Boolean
    Public ModoFormaPago As Boolean
    Public ModoBorradoFormaPago As Boolean
    Public ModoBorrarFormaPago As Boolean
    ''' <summary>
    ''' The only Integer among the Modo fields; every other one is a Boolean defaulting to False.
    ''' </summary>
    Public ModoBusquedaAlbaran As Integer
    Public ModoGeneraFactura As Boolean
    Public ModoCambioDireccionFra As Boolean
    Public ModoActualizarImportes As Boolean
    Public ModoActualizarTarifa As Boolean
    Public ModoDatosCliente As Boolean
    Public ModoDatosDireccion As Boolean

End Class

#End Region
