' Holds the argument and result objects passed between the evaluator's process tasks. The classes
' nested in cfgEvaluadorCabecera bundle what a single task call needs: an evaluator ID, article or
' component IDs, a level, and DataTables of characteristics, conditions, actions and evaluation.
' The top-level Serializable classes carry requests and results in and out of the process. None of
' these classes contains logic, and constructors only copy their arguments into public fields.
' Each object therefore shares, rather than copies, the DataTables and DataRows it is given.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Enumeraciones


Partial Public Class cfgEvaluadorCabecera
    Inherits BusinessHelper

#Region " Evaluador "
    ''' <summary>
    ''' Bundles the inputs of one modification step for a component at a given Nivel.
    ''' drRutaEstructuraFinal is a single DataRow held by reference, so any write to it lands in
    ''' whatever table owns that row.
    ''' </summary>
    Public Class DataModificar
        Public IDEvaluador As Integer
        Public IDComponente As String
        Public Nivel As Integer
        Public dtCaracteristicas As DataTable
        Public dtCondiciones As DataTable
        Public dtAcciones As DataTable
        Public drRutaEstructuraFinal As DataRow
        Public dtEvaluacion As DataTable

        Public Sub New(ByVal IDEvaluador As Integer, ByVal IDComponente As String, ByVal Nivel As Integer, ByVal dtCaracteristicas As DataTable, ByVal dtCondiciones As DataTable, ByVal dtAcciones As DataTable, ByVal drRutaEstructuraFinal As DataRow, ByVal dtEvaluacion As DataTable)
            Me.IDEvaluador = IDEvaluador
            Me.IDComponente = IDComponente
            Me.Nivel = Nivel
            Me.dtCaracteristicas = dtCaracteristicas
            Me.dtCondiciones = dtCondiciones
            Me.dtAcciones = dtAcciones
            Me.drRutaEstructuraFinal = drRutaEstructuraFinal
            Me.dtEvaluacion = dtEvaluacion
        End Sub
    End Class

    ''' <summary>
    ''' The nine-argument constructor fills only the inputs. Neither constructor sets
    ''' dtEstructuraFinal or dtRutaFinal, so they stay Nothing until a caller assigns them, and
    ''' readers must check for Nothing. The empty constructor leaves every field at its default:
    ''' Nothing, or 0 for IDEvaluador and Nivel.
    ''' </summary>
    Public Class DataEstructuraRuta
        Public IDEvaluador As Integer
        Public IDArticuloConfigurable As String
        Public Caracteristicas As DataTable
        Public Condiciones As DataTable
        Public Acciones As DataTable
        Public Evaluacion As DataTable
        Public IDEstructura As String
        Public IDRuta As String
        Public Nivel As Integer
        Public dtEstructuraFinal As DataTable = Nothing
        Public dtRutaFinal As DataTable = Nothing


        Public Sub New()
        End Sub

        Public Sub New(ByVal IDEvaluador As Integer, ByVal IDArticuloConfigurable As String, ByVal Caracteristicas As DataTable, ByVal Condiciones As DataTable, ByVal Acciones As DataTable, ByVal Evaluacion As DataTable, ByVal IDEstructura As String, ByVal IDRuta As String, ByVal Nivel As Integer)
            Me.IDEvaluador = IDEvaluador
            Me.IDArticuloConfigurable = IDArticuloConfigurable
            Me.Caracteristicas = Caracteristicas
            Me.Condiciones = Condiciones
            Me.Acciones = Acciones
            Me.Evaluacion = Evaluacion
            Me.IDEstructura = IDEstructura
            Me.IDRuta = IDRuta
            Me.Nivel = Nivel
        End Sub
    End Class


    ''' <summary>
    ''' Groups the formula components with the characteristic and evaluation tables that the caller
    ''' shares with the evaluation step.
    ''' </summary>
    Public Class DataEvaluarCaracteristicasCondiciones
        Public dtComponentesFormula As DataTable
        Public dtCaracteristicas As DataTable
        Public dtEvaluacion As DataTable

        Public Sub New(ByVal dtComponentesFormula As DataTable, ByVal dtCaracteristicas As DataTable, ByVal dtEvaluacion As DataTable)
            Me.dtComponentesFormula = dtComponentesFormula
            Me.dtCaracteristicas = dtCaracteristicas
            Me.dtEvaluacion = dtEvaluacion
        End Sub
    End Class


    Public Class DataCalcularPrecioArticuloConfigurable
        Public IDArticulo As String
        Public Caracteristicas As DataTable
        Public Estructura As DataTable
        Public Ruta As DataTable
        Public Sub New(ByVal IDArticulo As String, ByVal Caracteristicas As DataTable, ByVal Estructura As DataTable, ByVal Ruta As DataTable)
            Me.IDArticulo = IDArticulo
            Me.Caracteristicas = Caracteristicas
            Me.Estructura = Estructura
            Me.Ruta = Ruta
        End Sub
    End Class

    ''' <summary>
    ''' There is no constructor, so all four Double fields start at 0 until a task assigns them.
    ''' </summary>
    Public Class DataCosteOperaciones
        Public CosteTasaPreparacionA As Double
        Public CosteTasaEjecucionA As Double
        Public CosteTasaMODA As Double
        Public CosteTasaOpExternaA As Double
    End Class

    ''' <summary>
    ''' Costes is held by reference, so a task that writes into it updates the same
    ''' DataCosteOperaciones object the caller still holds.
    ''' </summary>
    Public Class DataCalcularCosteTasas
        Public Operacion As DataRow
        Public Costes As DataCosteOperaciones

        Public Sub New(ByVal Operacion As DataRow, ByVal Costes As DataCosteOperaciones)
            Me.Operacion = Operacion
            Me.Costes = Costes
        End Sub
    End Class


    ''' <summary>
    ''' Result is kept by reference, so anything a task adds to its tables is visible to whoever
    ''' built this object.
    ''' </summary>
    Public Class DataAddArticuloCosteEstandar
        Public Row As DataRow
        Public Result As InfoResultCrearArticulo

        Public Sub New(ByVal Row As DataRow, ByVal Result As InfoResultCrearArticulo)
            Me.Row = Row
            Me.Result = Result
        End Sub
    End Class

    Public Class DataPrecioTarifa
        Public IDArticulo As String
        Public dFechaCreacion As DateTime
        Public dblPrecio As Double
        Public dtTarifaArticulo As DataTable

        Public Sub New(ByVal IDArticulo As String, ByVal dFechaCreacion As DateTime, ByVal dblPrecio As Double, ByVal dtTarifaArticulo As DataTable)
            Me.IDArticulo = IDArticulo
            Me.dFechaCreacion = dFechaCreacion
            Me.dblPrecio = dblPrecio
            Me.dtTarifaArticulo = dtTarifaArticulo
        End Sub
    End Class

    ''' <summary>
    ''' Both fields refer to the caller's InfoResultCrearArticulo objects, so changes made through
    ''' destino are seen by the caller too.
    ''' </summary>
    Public Class DataTraspasoInformacion
        Public origen As InfoResultCrearArticulo
        Public destino As InfoResultCrearArticulo

        ''' <summary>
        ''' Destino is ByRef, but the field keeps the reference it held on entry, so a later
        ''' reassignment of the caller's variable does not change destino.
        ''' </summary>
        Public Sub New(ByVal Origen As InfoResultCrearArticulo, ByRef Destino As InfoResultCrearArticulo)
            Me.origen = Origen
            Me.destino = Destino
        End Sub

    End Class

    ''' <summary>
    ''' Has the same fields as DataRecuperarArticuloConfigurado. infoResult is passed in already
    ''' created, so a task can fill it for the caller.
    ''' </summary>
    Public Class DataCrearArticulo
        Public IDArticuloConfigurable As String
        Public infoRequest As InfoRequestCrearArticulo
        Public infoResult As InfoResultCrearArticulo


        Public Sub New(ByVal IDArticuloConfigurable As String, ByVal infoRequest As InfoRequestCrearArticulo, ByVal infoResult As InfoResultCrearArticulo)
            Me.IDArticuloConfigurable = IDArticuloConfigurable
            Me.infoRequest = infoRequest
            Me.infoResult = infoResult
        End Sub
    End Class

    Public Class DataRecuperarArticuloConfigurado
        Public IDArticuloConfigurable As String
        Public infoRequest As InfoRequestCrearArticulo
        Public infoResult As InfoResultCrearArticulo

        Public Sub New(ByVal IDArticuloConfigurable As String, ByVal infoRequest As InfoRequestCrearArticulo, ByVal infoResult As InfoResultCrearArticulo)
            Me.IDArticuloConfigurable = IDArticuloConfigurable
            Me.infoRequest = infoRequest
            Me.infoResult = infoResult
        End Sub
    End Class

#End Region

End Class

#Region "DataClass enviados y devueltos por el Proceso"
''' <summary>
''' Because CargarEstructura is optional, it is True unless a caller passes False explicitly.
''' </summary>
<Serializable()> _
Public Class DataEvaluacion
    Public IDEvaluador As Integer
    Public CargarEstructura As Boolean

    Public Sub New(ByVal IDEvaluador As Integer, Optional ByVal CargarEstructura As Boolean = True)
        Me.IDEvaluador = IDEvaluador
        Me.CargarEstructura = CargarEstructura
    End Sub
End Class

<Serializable()> _
Public Class InfoResultCopiaEvaluador
    Public IDEvaluador As Integer
    Public NEvaluador As String
End Class

''' <summary>
''' Until assigned, EvaluacionCorrecta reads False, Precio and PrecioBase read 0, and the tables and
''' MensajeError are Nothing.
''' </summary>
<Serializable()> _
Public Class InfoResultEvaluador
    Public EvaluacionCorrecta As Boolean
    Public IDEvaluador As Integer
    Public CaracteristicasEvaluadas As DataTable
    Public CondicionesEvaluadas As DataTable
    Public Evaluacion As DataTable
    Public EstructuraFinal As DataTable
    Public RutaFinal As DataTable
    Public Precio As Double
    Public PrecioBase As Double
    Public MensajeError As String

End Class

''' <summary>
''' All three article tables travel inside the request, so the whole object is serialized together
''' with them.
''' </summary>
<Serializable()> _
Public Class InfoRequestCrearArticulo
    Public IDEvaluador As Integer
    Public IDArticuloConfigurable As String
    Public ArticuloConfigurado As String
    Public ContRadical As Integer 'Número que viene de fuera (Configurador)
    Public EstructuraArticulo As DataTable
    Public RutaArticulo As DataTable
    Public CaracteristicasArticulo As DataTable
    Public IDPedido As Integer
    Public NPedido As String
End Class

''' <summary>
''' Every DataTable field starts as Nothing, so consumers cannot assume a table exists just because
''' the result object does.
''' </summary>
<Serializable()> _
Public Class InfoResultCrearArticulo
    Public IDArticuloConfigurado As String

    'Tablas destinadas para RadicalColectiva
    Public ArticuloConfigurable As DataTable
    Public ArticuloFinal As DataTable
    Public AlmacenFinal As DataTable
    Public ArticuloEstructuraFinal As DataTable
    Public EstructuraFinal As DataTable
    Public ArticuloRutaFinal As DataTable
    Public RutaFinal As DataTable
    Public CaracteristicaFinal As DataTable
    Public TarifaArticulo As DataTable
    Public ArticuloCosteEstandar As DataTable

    'Pauta Calidad
    Public PautaCalidadFinal As DataTable
End Class

#End Region 'DataClass enviados y devueltos por el Proceso
