' Keeps tbRHEmpresaRangoEdad, a count of contracts keyed by company, year, month and age range,
' and fills it from the contract rows returned by RHOperarioContrato.GetContratosVigentes.
' RegisterValidateTasks adds required-field, month and duplicate-key checks. ContratosRangoEdad
' can first clear the period's rows. It then turns each birth date into an age in whole years,
' maps that age to a range through RHRangoEdad.GetIdRango, and increments or creates the matching
' row. Option Compare Text makes the file's string comparisons ignore case.
Option Compare Text
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Business.Maquinaria
Imports Cyrinex.Expertis.Engine.IDManagement
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Namespace Expertis.Business.RH
Public Class RHEmpresaRangoEdad
    Inherits Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHEmpresaRangoEdad"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The three checks are added after the base class tasks, in this order: required fields, then
    ''' month, then duplicate key.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMes)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
        If Length(data("Año")) = 0 Then ApplicationService.GenerateError("El año es un dato obligatorio.")
        If Length(data("Mes")) = 0 Then ApplicationService.GenerateError("El mes es un dato obligatorio.")
        If Length(data("IdRangoEdad")) = 0 Then ApplicationService.GenerateError("El rango de edad es un dato obligatorio.")
    End Sub
    <Task()> Public Shared Sub ValidarMes(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data("Mes") > 12 Then ApplicationService.GenerateError("El mes no puede ser mayor que 12.")
    End Sub
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' This runs only for new rows. It looks up the four-part key IDEmpresa, Año, Mes,
            ' IdRangoEdad, and any stored match raises the duplicate error.
            Dim dt As DataTable = New RHEmpresaRangoEdad().SelOnPrimaryKey(data("IDEmpresa"), data("Año"), data("Mes"), data("IdRangoEdad"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
        End If
    End Sub
    ''' <summary>
    ''' Carries the input for ContratosRangoEdad. The constructor sets only company, year and month,
    ''' so BorrarDatosExistentes stays False unless the caller sets it. In that case the stored
    ''' counts are kept and each contract adds to them.
    ''' </summary>
    <Serializable()> _
    Public Class datainfoContratosRangoEdad
        Public IDEmpresa As String
        Public Año As Integer
        Public Mes As Integer
        Public BorrarDatosExistentes As Boolean
        Public Sub New(ByVal IDEmpresa As String, ByVal Año As Integer, Byval Mes As Integer)
            Me.IDEmpresa = IDEmpresa
            Me.Año = Año
            Me.Mes = Mes
        End Sub
    End Class
    <Task()> Public Shared Sub ContratosRangoEdad(ByVal data As datainfoContratosRangoEdad, ByVal services As ServiceProvider)
        Dim bm As New RHEmpresaRangoEdad
        ' Deleting the period's rows first makes the recount start from zero. An empty IDEmpresa
        ' adds no company filter, so every company's rows for that year and month are cleared.
        If data.BorrarDatosExistentes Then
            Dim f As New Filter
            f.Add("Año", data.Año)
            f.Add("Mes", data.Mes)

            If Length(data.IDEmpresa) > 0 Then
                f.Add(New StringFilterItem("IdEmpresa", data.IDEmpresa))
            End If

            Dim dt As DataTable = bm.Filter(f)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                bm.Delete(dt)
            End If
        End If

        Dim dataContratosVigentes As New RHOperarioContrato.dataContratosVigentes(data.Año, data.Mes)
        Dim dtContratosVigentesEmpresa As DataTable = ProcessServer.ExecuteTask(Of RHOperarioContrato.dataContratosVigentes, DataTable)(AddressOf RHOperarioContrato.GetContratosVigentes, dataContratosVigentes, services)
        If Not dtContratosVigentesEmpresa Is Nothing AndAlso dtContratosVigentesEmpresa.Rows.Count > 0 Then
            Dim strEmpresa As String = String.Empty
            ' VB string equality treats Nothing as equal to String.Empty, so a Nothing IDEmpresa
            ' also leaves strEmpresa empty. DataTable.Select with an empty expression returns
            ' every row.
            If Not data.IDEmpresa = String.Empty Then
                strEmpresa = New StringFilterItem("IdEmpresa", data.IDEmpresa).Compose(New AdoFilterComposer)
            End If
            Dim arrDr As DataRow() = dtContratosVigentesEmpresa.Select(strEmpresa)
            For Each drContrato As DataRow In arrDr
                ' Contracts with no birth date are skipped and are not counted in any range.
                If Length(drContrato("FechaNacimiento")) > 0 Then
                    ' DateDiff by year counts calendar years crossed, not birthdays, so one year is
                    ' taken off when the birthday in the counted year falls after the counted date.
                    ' The value is in years despite the variable name.
                    Dim fechaNac As Date = CType(drContrato("FechaNacimiento"), Date).Date
                    ' The reference date is converted from the text 1/Mes/Año, which CType reads
                    ' using the current culture's date order.
                    Dim fechaRef As Date = CType(1 & "/" & data.Mes & "/" & data.Año, Date)
                    Dim dias As Integer = DateDiff(DateInterval.Year, fechaNac, fechaRef)
                    ' Example: for someone born 15 June 1990 with a reference of 1 March 2024,
                    ' DateDiff gives 34. Since 15 June 2024 is after the reference, the age
                    ' becomes 33.
                    If fechaNac.AddYears(dias) > fechaRef Then dias -= 1
                    Dim IdRango As String = ProcessServer.ExecuteTask(Of Integer, String)(AddressOf RHRangoEdad.GetIdRango, dias, services)

                    ' The key uses the contract's own IdEmpresa, so each company gets separate
                    ' counts. Rows saved earlier in this loop are found here and incremented.
                    Dim dt As DataTable = bm.SelOnPrimaryKey(drContrato("IdEmpresa"), data.Año, data.Mes, IdRango)
                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                        dt.Rows(0)("NumContratos") += 1
                        dt.Rows(0)("FechaHoraCalculo") = Now
                        UpdateTable(dt)
                    Else
                        ' For the first contract with this key, AddNewForm supplies a row that
                        ' gets the key, a count of 1 and today's date, and bm.Update saves it.
                        Dim dtActu As DataTable = bm.AddNewForm
                        dtActu.Rows(0)("IdEmpresa") = drContrato("IdEmpresa")
                        dtActu.Rows(0)("Año") = data.Año
                        dtActu.Rows(0)("Mes") = data.Mes
                        dtActu.Rows(0)("IdRangoEdad") = IdRango
                        dtActu.Rows(0)("NumContratos") = 1
                        dtActu.Rows(0)("FechaHoraCalculo") = Date.Today
                        bm.Update(dtActu)
                    End If
                End If
            Next
        End If

    End Sub
End Class
End Namespace
