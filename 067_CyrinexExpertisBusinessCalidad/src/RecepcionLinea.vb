' Business entity for the reception-line table tbRecepcionLinea. It requires a demerit on modified
' lines, and when that demerit changes it copies the new value to the linked supplier incidence
' and to the purchase delivery-note valuation rows. Validation runs ValidarDatosObligatorios,
' which writes the incidence first and then runs ActualizarACV with the same row. The update
' process fills in a missing line ID before the row is stored. Both tasks depend on the row's
' RowState and, for validation, on its Original version.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.ContextInfo
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class RecepcionLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Definición de clase "
    Private Const cnEntidad As String = "tbRecepcionLinea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region ' Definición de clase

#Region " Validaciones al aceptar cambios "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Registered after the base validation tasks, so it runs only once the framework's own
        ' checks on the row have been queued.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Added and deleted rows skip every check here, so a new line may be saved without a
        ' demerit and triggers no propagation.
        If data.RowState = DataRowState.Modified Then
            If Length(data("IDDemerito")) = 0 Then ApplicationService.GenerateError("El Demerito es un dato obligatorio.")
            ' Nz turns a null original into Nothing before comparing with the current value, so a
            ' first demerit on a line that had none also counts as a change.
            If Nz(data("IDDemerito", DataRowVersion.Original), Nothing) <> data("IDDemerito") Then
                ' A line with no incidence has nowhere to copy the demerit, so the valuation
                ' update in ActualizarACV is skipped as well.
                If Length(data("IDIncidencia")) > 0 Then
                    Dim oIncidencia As New Calidad.IncidenciaProveedor
                    Dim Dt As DataTable = oIncidencia.Filter(New FilterItem("IDIncidencia", FilterOperator.Equal, data("IDIncidencia")))
                    If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                        Dim BlnUpdate As Boolean
                        ' If the incidence has no demerit yet, it always takes the line's value;
                        ' otherwise it takes it only when the line's value changed from the
                        ' original.
                        If Not Dt.Rows(0).IsNull("IDDemerito") Then
                            BlnUpdate = Nz(data("IDDemerito", DataRowVersion.Original), Nothing) <> data("IDDemerito")
                        Else
                            BlnUpdate = True
                        End If
                        If BlnUpdate Then
                            Dt.Rows(0)("IDDemerito") = data("IDDemerito")
                            ' The incidence is saved before the valuation rows, within the same
                            ' validation call, so an error in ActualizarACV comes after the
                            ' incidence table has been written.
                            UpdateTable(Dt)
                            ProcessServer.ExecuteTask(Of DataRow)(AddressOf Calidad.RecepcionLinea.ActualizarACV, data, services)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

#End Region ' Validaciones al aceptar cambios

#Region " Acciones a efectuar en el Update "


    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            ' Only an empty ID is replaced, so rows that already carry an IDLineaRecepcion keep it
            ' on later saves.
            If Length(data("IDLineaRecepcion")) = 0 Then data("IDLineaRecepcion") = AdminData.GetAutoNumeric
        End If
    End Sub
#End Region 'Acciones a efectuar en el Update

#Region "Actualizar ACV"
    <Task()> Public Shared Sub ActualizarACV(ByVal Dr As DataRow, ByVal services As ServiceProvider)
        Dim Filter As New Engine.Filter
        Filter.Add("IDLineaAlbaran", Dr("IDLineaAlbaran"))
        Filter.Add("TipoCriterio", enumCriteriosCalidad.Demerito)

        'Detectamos los criterios del Albaran de compra
        Dim Dt As DataTable = New Engine.BE.DataEngine().Filter("vNegCriteriosValoracionAlbaranCompra", Filter)
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            Dim oLineaAlbaranCompraValoracion As New AlbaranCompraValoracion
            Dim Filt As New Filter
            ' Each criterion is looked up by delivery-note line plus criterion ID, and only the
            ' first matching valuation row receives the demerit.
            For Each DrValoracion As DataRow In Dt.Select
                Filt = New Filter
                Filt.Add("IDLineaAlbaran", DrValoracion("IDLineaAlbaran"))
                Filt.Add("IDCriterio", DrValoracion("IDCriterio"))
                Dim DtValoracion As DataTable = oLineaAlbaranCompraValoracion.Filter(Filt)
                If Not DtValoracion Is Nothing AndAlso DtValoracion.Rows.Count > 0 Then
                    DtValoracion.Rows(0)("IDDemerito") = Dr("IDDemerito")
                End If
                UpdateTable(DtValoracion)
            Next
        End If
    End Sub
#End Region


End Class
