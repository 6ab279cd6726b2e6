' Manages sales opportunities for a company. Each one has an auto-numbered IDOportunidad and a
' sales state with the date it was reached. A business rule stamps today's date whenever the state
' changes. GenerarOportunidad builds a new opportunity from an infoOportunidad, filling gaps with
' defaults: the first state of group 0 and today's date. It saves the row and returns every
' opportunity of that company. Option Compare Text makes string comparisons ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Input for GenerarOportunidad. Only IDEmpresa is needed. String fields left Nothing or empty are
''' not copied, and FechaEstadoVenta falls back to today.
''' </summary>
<Serializable()> Public Class infoOportunidad
    Public IDEmpresa As String
    Public IDCampaña As String
    Public IDProducto As String
    Public IDOperario As String
    Public IDEstadoVenta As String
    Public FechaEstadoVenta As Date?
End Class

Public Class EmpresaOportunidad
    Inherits BusinessHelper


#Region " Declaraciones "

    Private Const cnEntidad As String = "tbEmpresaOportunidad"

#End Region

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Eventos del Helper "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La cuenta es un dato obligatorio.")
        If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("El vendedor es un dato obligatorio.")
        If Length(data("IDEstadoVenta")) = 0 Then ApplicationService.GenerateError("El estado de la venta es un dato obligatorio.")
        If Length(data("FechaEstadoVenta")) = 0 Then ApplicationService.GenerateError("La Fecha Estado Venta es un dato obligatorio.")

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Both states qualify, so an edited row whose IDOportunidad was cleared gets a new number
        ' before it is saved.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDOportunidad")) = 0 Then data("IDOportunidad") = AdminData.GetAutoNumeric
        End If
    End Sub

    Protected Overrides Sub RegisterAddNewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        'Llamada a la implementación base
        MyBase.RegisterAddNewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDOportunidad") = AdminData.GetAutoNumeric
    End Sub

    ''' <summary>
    ''' Ties a column to a handler. Setting IDEstadoVenta triggers CambioEstado, which keeps the
    ''' state date in step with the state.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim oRules As New BusinessRules

        oRules.Add("IDEstadoVenta", AddressOf CambioEstado)

        Return oRules
    End Function

    <Task()> Public Shared Sub CambioEstado(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Only a non-empty state stamps today's date. Clearing the state leaves the previous
        ' FechaEstadoVenta in place.
        If Length(data.Value) > 0 Then
            data.Current("FechaEstadoVenta") = Date.Today
        End If
    End Sub

    <Task()> Public Shared Function GenerarOportunidad(ByVal data As infoOportunidad, ByVal services As ServiceProvider) As DataTable
        ' The length is used as a Boolean, so any non-zero length means True. With an empty
        ' IDEmpresa nothing is created.
        If Length(data.IDEmpresa) Then
            Dim oBEOportunidades As New EmpresaOportunidad
            Dim dt As DataTable
            Dim dr As DataRow
            ' AddNewForm runs the AddNew tasks, so the new row already carries its IDOportunidad
            ' when the fields below are filled.
            dt = oBEOportunidades.AddNewForm()
            dr = dt.Rows(0)
            dr("IDEmpresa") = data.IDEmpresa
            If Not data.IDCampaña Is Nothing AndAlso Len(data.IDCampaña) > 0 Then
                dr("IDCampaña") = data.IDCampaña
            End If
            If Not data.IDProducto Is Nothing AndAlso Len(data.IDProducto) > 0 Then
                dr("IDProducto") = data.IDProducto
            End If
            If Not data.IDOperario Is Nothing AndAlso Len(data.IDOperario) > 0 Then
                dr("IDOperario") = data.IDOperario
            End If
            If Not data.IDEstadoVenta Is Nothing AndAlso Len(data.IDEstadoVenta) > 0 Then
                dr("IDEstadoVenta") = data.IDEstadoVenta
            Else
                'Recuperamos el primer estado de venta del grupo 0
                Dim dtEstadoVenta As DataTable
                ' This takes the first row that Filter returns for Grupo 0. If none exists,
                ' IDEstadoVenta stays empty.
                dtEstadoVenta = New CRMEstadoVenta().Filter(New NumberFilterItem("Grupo", 0))
                If Not dtEstadoVenta Is Nothing AndAlso dtEstadoVenta.Rows.Count > 0 Then
                    dr("IDEstadoVenta") = dtEstadoVenta.Rows(0)("IDEstadoVenta")
                End If
            End If

            ' FechaEstadoVenta is nullable. When it is Nothing, the comparison yields Nothing,
            ' which If treats as False. So both Nothing and Date.MinValue fall through to today's
            ' date.
            If data.FechaEstadoVenta <> Date.MinValue Then
                dr("FechaEstadoVenta") = data.FechaEstadoVenta
            Else
                dr("FechaEstadoVenta") = Date.Today
            End If

            oBEOportunidades.Update(dt)

            ' The result holds every opportunity of the company, not only the one just created.
            Return oBEOportunidades.Filter(New StringFilterItem("IDEmpresa", data.IDEmpresa))
        End If
    End Function


#End Region

End Class
