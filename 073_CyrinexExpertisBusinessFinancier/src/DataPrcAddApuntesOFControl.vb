' Holds the data for posting control entries for orders. It includes a header with an amount, and
' input for adding entries that also carries a dictionary of two posted quantities per integer
' key. It also includes posting input keyed by route IDs, which can be built from an ID array or
' from a simulation info object. The simulation-based constructors copy the route IDs, and the
' posting input also copies the posting date.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class AsientoCabOFControl

    Inherits AsientoCab
    Public Importe As Double
    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal TipoApunte As enumDiarioTipoApunte, ByVal Importe As Double)
        MyBase.New(IDEjercicio, FechaApunte, TipoApunte)

        Me.Importe = Importe
    End Sub

End Class

<Serializable()> Public Class DataPrcAddApuntesOFControl

    Inherits DataPrcAddApuntes
    ''' <summary>
    ''' The constructor replaces the initializer's empty dictionary with the caller's argument, so a
    ''' Nothing argument leaves this field Nothing.
    ''' </summary>
    Public lstProduccionCantidad As New Dictionary(Of Integer, DataProduccionCantidad)
    Public Sub New(ByVal Apuntes As DataTable, ByVal Analitica As DataTable, ByVal lstProduccionCantidad As Dictionary(Of Integer, DataProduccionCantidad), Optional ByVal AsientoManual As Boolean = False)

        MyBase.new(Apuntes, Analitica, AsientoManual)
        Me.lstProduccionCantidad = lstProduccionCantidad
    End Sub


End Class

<Serializable()> Public Class DataPrcContabilizacionOFControl

    Inherits DataPrcContabilizacion
    ''' <summary>
    ''' Empty by default; both constructors overwrite it with their argument.
    ''' </summary>
    Public IDOrdenRuta() As Integer = {}

    ''' <summary>
    ''' Leaves `FechaApunte` and the other base fields at the values the parameterless base
    ''' constructor gives them.
    ''' </summary>
    Public Sub New(ByVal IDOrdenRuta() As Integer)
        Me.IDOrdenRuta = IDOrdenRuta
    End Sub

    ''' <summary>
    ''' Route IDs and posting date come from the simulation object; the base constructor takes the
    ''' rest.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfoOFControl)
        MyBase.new(data)

        Me.IDOrdenRuta = data.IDOrdenRuta
        Me.FechaApunte = data.FechaApunte

    End Sub

End Class

<Serializable()> Public Class DataProduccionCantidad

    Public QContabilizadaNIIF As Double
    Public QContabilizadaTrib As Double

    ''' <summary>
    ''' Stores the two quantities exactly as given, with no checks.
    ''' </summary>
    Public Sub New(ByVal QContabilizadaNIIF As Double, ByVal QContabilizadaTrib As Double)
        Me.QContabilizadaNIIF = QContabilizadaNIIF
        Me.QContabilizadaTrib = QContabilizadaTrib
    End Sub

End Class

<Serializable()> Public Class DataSimulacionContableInfoOFControl
    Inherits DataSimulacionContableInfo

    ''' <summary>
    ''' Empty until the constructor assigns the given array.
    ''' </summary>
    Public IDOrdenRuta() As Integer = {}

    Public Sub New(ByVal TipoContabilizacion As enumTipoContabilizacion, ByVal IDOrdenRuta() As Integer)
        MyBase.new(TipoContabilizacion)
        Me.IDOrdenRuta = IDOrdenRuta
    End Sub

End Class
