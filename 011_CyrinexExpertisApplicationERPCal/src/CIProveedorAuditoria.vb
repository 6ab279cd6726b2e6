Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine

Partial Public Class CIProveedorAuditoria
    Inherits Engine.UI.CIMnto

#Region "Metodos Privados"
    Private Sub LoadDatos()
        Me.CmbCerrada.DataSource = EnumData.EnumView("enumBoolean")
        Me.CmbCerrada.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos
    End Sub

    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("FechaAuditoria", FilterOperator.GreaterThanOrEqual, Me.ClbFechaAuditoriaDesde.Value, FilterType.DateTime)
        ' Both bounds are inclusive: audits dated on Desde or Hasta are listed.
        e.Filter.Add("FechaAuditoria", FilterOperator.LessThanOrEqual, Me.ClbFechaAuditoriaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.AdvProveedor.Value, FilterType.String)

        Select Case Me.CmbCerrada.Value
            Case enumBoolean.Si
                e.Filter.Add("Cerrada", FilterOperator.Equal, True)
            Case enumBoolean.No
                e.Filter.Add("Cerrada", FilterOperator.Equal, False)
        End Select
    End Sub

    ''' <summary>
    ''' AdvProveedor is not reset here, so its supplier condition still applies after a clear.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.ClbFechaAuditoriaDesde.Value = Nothing
        Me.ClbFechaAuditoriaDesde.Text = String.Empty
        Me.ClbFechaAuditoriaHasta.Value = Nothing
        Me.ClbFechaAuditoriaHasta.Text = String.Empty
        ' Same default as LoadDatos, so a cleared form queries like a newly opened one.
        Me.CmbCerrada.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos
    End Sub
#End Region

#Region "Eventos"
    ''' <summary>
    ''' Filters are added to the event arguments passed in, which carry them into the query about to
    ''' execute.
    ''' </summary>
    Private Sub CIProveedorAuditoria_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Call AplicarFiltros(e)
    End Sub

    Private Sub CIProveedorAuditoria_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub

    Private Sub CIProveedorAuditoria_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub
#End Region

End Class
