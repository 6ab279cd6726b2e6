' Stores monthly sales targets per operator, as one tbCRMOperarioObjetivo row per operator and
' first-of-month Fecha, and offers three tasks that rebuild a whole year of them.
' RepartirObjetivos spreads a yearly amount over twelve months by percentage, CrearNuevosObjetivos
' copies one year's rows into another, and ADDObjetivosVacios writes zero targets. Each rebuild
' first deletes the target year's rows that match its filter, then fills a table from AddNew and
' saves it with one UpdateTable call. CrearNuevosObjetivos hands off to ADDObjetivosVacios when
' the source year has no rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.ApplicationService
Imports Cyrinex.Expertis.Engine.DN.DNApplicationService
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.FinancialManagement
Imports Cyrinex.Expertis.Engine.Enumerados
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.ObjectTranslation

''' <summary>
''' Input shared by the three rebuild tasks. Meses holds twelve entries, read as percentages of
''' Importe for months 1 to 12. AñoCopia is the source year, and CopiarImporte chooses whether
''' copied rows keep their amounts.
''' </summary>
<System.Serializable()> _
Public Class infoRepartirObjetivos
    Public IDOperario As String
    Public Año As Integer
    Public AñoCopia As Integer
    Public Meses(11) As Double
    Public Importe As Double
    Public CopiarImporte As Boolean
End Class

Public Class CRMOperarioObjetivo
    Inherits BusinessHelper

#Region " Código generado por el Asistente para tipos de negocios "

    Private Const cnEntidad As String = "tbCRMOperarioObjetivo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDOperario")) = 0 Then
            ApplicationService.GenerateError("El operario es un dato obligatorio.")
        End If

        If Length(data("Fecha")) = 0 Then
            ApplicationService.GenerateError("La Fecha es un dato obligatorio.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The key is IDOperario plus Fecha. It is checked only on new rows, since a stored row
        ' would find itself.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim bo As New CRMOperarioObjetivo
            dt = bo.SelOnPrimaryKey(data("IDOperario"), data("Fecha"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe el Operario {0} para la Fecha {1} en la base de datos.", data("IDOperario"), data("Fecha"))
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Nothing happens when info is Nothing. The operator's existing rows for Año are deleted
    ''' first, so the year is replaced rather than merged.
    ''' </summary>
    <Task()> Public Shared Sub RepartirObjetivos(ByVal info As infoRepartirObjetivos, ByVal services As ServiceProvider)

        If Not info Is Nothing Then
            Dim dt As DataTable
            Dim flt As Filter
            flt = New Filter
            flt.Add(New StringFilterItem("IDOperario", info.IDOperario))
            flt.Add(New NumberFilterItem("year(Fecha)", info.Año))
            Dim BO As New CRMOperarioObjetivo
            dt = BO.Filter(flt)
            If dt.Rows.Count > 0 Then
                BO.Delete(dt)
            End If
            dt = BO.AddNew
            Dim dr As DataRow
            Dim mes As Integer = 1
            Dim Total As Double = 0
            Dim Porcentaje As Double
            ' Meses has twelve entries, so mes runs from 1 to 12 in step with the loop.
            For Each Porcentaje In info.Meses
                dr = dt.NewRow
                dr("IDOperario") = info.IDOperario
                dr("Fecha") = New Date(info.Año, mes, 1)
                dr("ImporteObjetivo") = xRound(info.Importe * Porcentaje / 100, 2)
                Total += dr("ImporteObjetivo")
                ' The last month absorbs rounding. With Importe 1000 and every entry 8.33, each
                ' month gets 83.3 and the running total reaches 999.6, so month 12 becomes 83.3 +
                ' 0.4 = 83.7 and the year sums to exactly 1000. If the percentages do not add up
                ' to 100, month 12 takes the whole difference.
                If mes = 12 Then dr("ImporteObjetivo") += info.Importe - Total
                mes += 1
                dt.Rows.Add(dr)
            Next
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub

    ''' <summary>
    ''' With no IDOperario, flt1 stays empty and the copy covers every operator's rows of AñoCopia.
    ''' The target year is cleared and rewritten only when the source year has rows.
    ''' </summary>
    <Task()> Public Shared Sub CrearNuevosObjetivos(ByVal info As infoRepartirObjetivos, ByVal services As ServiceProvider)
        Dim flt1 As New Filter
        Dim flt2 As New Filter
        Dim flt3 As Filter
        If Length(info.IDOperario) > 0 Then flt1.Add(New StringFilterItem("IDOperario", info.IDOperario))
        Dim BO As New CRMOperarioObjetivo
        Dim dt1 As DataTable
        flt3 = New Filter
        flt3.Add(flt1)
        flt3.Add(New NumberFilterItem("year(Fecha)", info.AñoCopia))
        dt1 = BO.Filter(flt3)
        If Not dt1 Is Nothing AndAlso dt1.Rows.Count > 0 Then
            Dim dt2 As DataTable
            flt2.Add(flt1)
            flt2.Add(New NumberFilterItem("year(Fecha)", info.Año))
            dt2 = BO.Filter(flt2)
            If Not dt2 Is Nothing AndAlso dt2.Rows.Count > 0 Then
                BO.Delete(dt2)
            End If
            dt2 = BO.AddNew
            Dim dr1 As DataRow
            Dim dr2 As DataRow
            Dim mes As Integer
            For Each dr1 In dt1.Rows
                dr2 = dt2.NewRow
                dr2("IDOperario") = dr1("IDOperario")
                ' Only the month is kept from the source date; the day becomes 1 and the year
                ' becomes Año. A source row in month 5 therefore lands on the first of month 5 of
                ' Año.
                mes = CType(dr1("Fecha"), Date).Month
                dr2("Fecha") = New Date(info.Año, mes, 1)
                ' With CopiarImporte off, every copied month gets a zero target.
                dr2("ImporteObjetivo") = IIf(info.CopiarImporte, dr1("ImporteObjetivo"), 0)
                dt2.Rows.Add(dr2)
            Next
            BusinessHelper.UpdateTable(dt2)
        Else 'SI NO EXISTE ninguna objetivo en el año a copiar
            ProcessServer.ExecuteTask(Of infoRepartirObjetivos)(AddressOf ADDObjetivosVacios, info, services)
        End If
    End Sub

    <Task()> Public Shared Sub ADDObjetivosVacios(ByVal info As infoRepartirObjetivos, ByVal services As ServiceProvider)
        Dim flt1 As New Filter
        ' Operators come from Operario: the one given or, when none is given, all those flagged as
        ' Vendedor.
        If Length(info.IDOperario) > 0 Then
            flt1.Add(New StringFilterItem("IDOperario", info.IDOperario))
        Else
            flt1.Add(New BooleanFilterItem("Vendedor", True))
        End If
        Dim dtOperarios As DataTable = New Operario().Filter(flt1)
        If Not dtOperarios Is Nothing AndAlso dtOperarios.Rows.Count > 0 Then
            flt1.Clear()
            ' flt1 is reused for the delete. Without IDOperario it matches every row of Año,
            ' including those of operators not flagged as Vendedor.
            If Length(info.IDOperario) > 0 Then flt1.Add(New StringFilterItem("IDOperario", info.IDOperario))
            flt1.Add(New NumberFilterItem("year(Fecha)", info.Año))
            Dim BO As New CRMOperarioObjetivo
            Dim dt As DataTable
            dt = BO.Filter(flt1)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                BO.Delete(dt)
            End If
            dt = BO.AddNew
            For Each dr1 As DataRow In dtOperarios.Rows
                ' Each selected operator gets twelve zero-target rows, one per month, each dated
                ' on the first day.
                For i As Integer = 1 To 12
                    Dim dr As DataRow = dt.NewRow
                    dr("IDOperario") = dr1("IDOperario")
                    dr("Fecha") = New Date(info.Año, i, 1)
                    dr("ImporteObjetivo") = 0
                    dt.Rows.Add(dr)
                Next
            Next
            BusinessHelper.UpdateTable(dt)
        End If
    End Sub
End Class
