' Defines business entities for balance report types, equity change masters, analytic cost centres
' and closing periods, each bound to its entity through the name passed to BusinessHelper. Each
' helper adds its own row checks after the base validation tasks: first a check for required
' fields, then a duplicate-key check that runs only on new rows and uses SelOnPrimaryKey on a
' fresh instance. The two Info classes load one record by key through the matching helper and
' raise an error when no row comes back. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.Xml.XPath

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero.BE
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine


Public Class TipoBalance
  Inherits BusinessHelper

#Region " Declaraciones "

  Private Const cnEntidad As String = "tbTipoBalance"

#End Region

#Region " Constructores "

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

#End Region

#Region " Validaciones "

  ''' <summary>
  ''' Keeps the base class's tasks, then adds the required-field check before the duplicate lookup.
  ''' </summary>
  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)

    validateProcess.AddTask(Of DataRow)(AddressOf ValidarCamposObligatorios)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
  End Sub

  <Task()> Public Shared Sub ValidarCamposObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ' A zero length counts as missing, so an empty IdInforme raises the error.
    If Length(data("IdInforme")) = 0 Then
      ApplicationService.GenerateError("El identificador es obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    Dim dtCondCli As DataTable
    ' Only rows in the Added state are checked, so saving an edited record does not find its own
    ' key and fail as a duplicate.
    If data.RowState = DataRowState.Added Then
      ' A new helper instance reads by key, and any row returned means the identifier is already
      ' stored.
      dtCondCli = New TipoBalance().SelOnPrimaryKey(data("IDInforme"))
      If dtCondCli.Rows.Count > 0 Then
        ApplicationService.GenerateError("El identificador introducido ya existe.")
      End If
    End If
  End Sub

#End Region
End Class

Public Class CambioPatrimonio
  Inherits BusinessHelper

#Region " Declaraciones "

  Private Const cnEntidad As String = "tbMaestroCambioPatrimonio"

#End Region

#Region " Constructores "

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

#End Region

#Region " Validaciones "

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)

    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
  End Sub

  <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ' Both fields are checked in turn, so a row with an empty code hits this message before the
    ' description is examined.
    If Length(data("IDCambioPatrimonio")) = 0 Then
      ApplicationService.GenerateError("El Cambio de Patrimonio es un dato obligatorio.")
    End If

    If Length(data("DescCambioPatrimonio")) = 0 Then
      ApplicationService.GenerateError("La descripción es un dato obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    Dim dtCondCli As DataTable
    If data.RowState = DataRowState.Added Then
      dtCondCli = New CambioPatrimonio().SelOnPrimaryKey(data("IDCambioPatrimonio"))
      ' Tests for a Nothing table before counting rows, so an empty lookup result is not treated
      ' as a duplicate.
      If Not dtCondCli Is Nothing AndAlso dtCondCli.Rows.Count > 0 Then
        ApplicationService.GenerateError("El Cambio de Patrimonio introducido ya existe.")
      End If
    End If
  End Sub

#End Region


End Class

Public Class CentroCosteAnaliticaInfo
  Inherits ClassEntityInfo

  Public IDCentroCoste As String
  Public DescCentroCoste As String
  Public IDAnalitica1 As String
  Public IDAnalitica2 As String
  Public IDAnalitica3 As String
  Public IDAnalitica4 As String
  Public IDAnalitica5 As String

  Public Sub New()
    MyBase.new()
  End Sub

  Public Sub New(ByVal data As DataRow)
    MyBase.New(data)
  End Sub

  Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
    Dim dt As DataTable
    ' A lookup happens only when at least one key value is given and the first one is non-empty,
    ' and only PrimaryKey(0) is used; otherwise dt stays Nothing and the error branch runs.
    If Not IsNothing(PrimaryKey) AndAlso PrimaryKey.Length > 0 AndAlso Length(PrimaryKey(0)) > 0 Then
      dt = New CentroCosteAnalitica().SelOnPrimaryKey(PrimaryKey(0))
    End If
    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
      ' The message gets the quoted first key, or a quoted empty string when no key array or an
      ' empty one was passed.
      ApplicationService.GenerateError("El Centro de Coste Analítico | no existe.", Quoted(If(IsNothing(PrimaryKey) OrElse PrimaryKey.Length = 0, String.Empty, PrimaryKey(0))))
    Else
      ' The first matching row goes to the DataRow overload of Fill.
      Fill(dt.Rows(0))
    End If
  End Sub

End Class

Public Class CentroCosteAnalitica
  Inherits BusinessHelper

#Region " Declaraciones "

  Private Const cnEntidad As String = "tbMaestroCentroCosteAnalitica"

#End Region

#Region " Constructores "

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

#End Region

#Region " Validaciones "

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)

    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
  End Sub

  <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    If Length(data("IDCentroCoste")) = 0 Then
      ApplicationService.GenerateError("El Centro de Coste es un dato Obligatorio.")
    End If

    If Length(data("DescCentroCoste")) = 0 Then
      ApplicationService.GenerateError("La Descripción del Centro de Coste es Obligatoria.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    Dim dt As DataTable
    If data.RowState = DataRowState.Added Then
      ' IDCentroCoste is the key, the same value that CentroCosteAnaliticaInfo.Fill passes as
      ' PrimaryKey(0).
      dt = New CentroCosteAnalitica().SelOnPrimaryKey(data("IDCentroCoste"))
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        ApplicationService.GenerateError("El Centro de Coste introducido ya existe en la Base de Datos.")
      End If
    End If
  End Sub

#End Region

End Class

#Region " Cierre "
Public Class CierreInfo
  Inherits Cyrinex.Expertis.Business.General.ClassEntityInfo

  Public IDEjercicio As String
  ''' <summary>
  ''' The period number is an Integer, while the year identifier is a String.
  ''' </summary>
  Public IDMesCierre As Integer
  Public DescMesCierre As String
  Public FechaDesde As Date
  Public FechaHasta As Date
  Public Secuencia As Integer

  Public Sub New()
      MyBase.new()
  End Sub

  Public Sub New(ByVal data As DataRow)
      MyBase.New(data)
  End Sub

  Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
      Dim dt As DataTable
      ' Unlike CentroCosteAnaliticaInfo, the whole key array goes to SelOnPrimaryKey as a
      ' composite key of year and period.
      If Not IsNothing(PrimaryKey) AndAlso PrimaryKey.Length > 0 Then dt = New Cyrinex.Expertis.Business.Financiero.Cierre().SelOnPrimaryKey(PrimaryKey)
      If dt Is Nothing OrElse dt.Rows.Count = 0 Then
          ' The message treats PrimaryKey(0) as the year and PrimaryKey(1) as the period, so
          ' Fill("E1", 13) with no match reports period 13 in year E1, each quoted.
          ApplicationService.GenerateError("El Periodo {0} no existe en el Ejercicio {1}.", Quoted(PrimaryKey(1)), Quoted(PrimaryKey(0)))
      Else
          Me.Fill(dt.Rows(0))
      End If
  End Sub

End Class

#End Region
