' Data holders for a currency regularization accounting run. AsientoCabDivisa is a journal header
' that also carries a currency id and a Contraapunte flag. The process input can be built directly
' or from the simulation info, so a simulation can be turned into a run.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class AsientoCabDivisa
    Inherits AsientoCab

    Public IDDivisa As String
    Public Contraapunte As Boolean

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)

    End Sub
End Class

<Serializable()> _
Public Class DataPrcContabilizacionRegDivisas
    Inherits DataPrcContabilizacion

    Public IDDivisa As String
    Public CambioDivisa As Double
    Public Filtro As Filter

    ''' <summary>
    ''' Only exercise, date, currency and filter are set here, so CambioDivisa keeps its default of
    ''' 0 until a caller assigns it.
    ''' </summary>
    Public Sub New(ByVal IDEjercicio As String, ByVal Fecha As Date, ByVal IDDivisa As String, ByVal Filtro As Filter)
        Me.IDEjercicio = IDEjercicio
        Me.FechaApunte = Fecha
        Me.IDDivisa = IDDivisa
        Me.Filtro = Filtro
    End Sub


    ''' <summary>
    ''' Copies currency, rate and filter from the simulation info after the base constructor has
    ''' handled the shared fields.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfoRegDivisas)
        MyBase.New(data)

        Me.IDDivisa = data.IDDivisa
        Me.CambioDivisa = data.CambioDivisa
        Me.Filtro = data.Filtro
    End Sub

End Class

<Serializable()> _
Public Class DataSimulacionContableInfoRegDivisas
    Inherits DataSimulacionContableInfo

    Public IDDivisa As String
    Public CambioDivisa As Double
    Public Filtro As Filter

    ''' <summary>
    ''' Tags the info as RegularizacionDivisas; CambioDivisa is not set here and stays 0.
    ''' </summary>
    Public Sub New(ByVal IDDivisa As String, ByVal Filtro As Filter)
        MyBase.New(enumTipoContabilizacion.RegularizacionDivisas)
        Me.IDDivisa = IDDivisa
        Me.Filtro = Filtro
    End Sub
End Class


#Region "InfoDiarioContable"


#End Region
