''' <summary>
''' The history of the seals (precintas) declared by year and period (tbBdgHistoricoPrecinta: IDHistoricoPrecinta,
''' Año, Periodo, IDArticulo, IDAlmacen, Lote, SeriePrecinta, NDesde, NHasta, Cantidad, FechaPresentacion): a
''' period's declaration is filed when its rows carry the date it was presented. 005's BdgCIHistoricoPrecintas
''' lists it, marks or unmarks a period as filed and deletes an unfiled one.
''' </summary>
Public Class BdgHistoricoPrecintas
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgHistoricoPrecinta"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' A period of the history (year and period) and the date its declaration was presented (none: not filed).
    ''' Historico keeps the screen's third argument (always True); the tasks don't read it.
    ''' </summary>
    <Serializable()> Public Structure stEstadoPrecintas
        Public Año As Integer
        Public Periodo As Integer
        Public Historico As Boolean
        Public FechaPresentacion As Nullable(Of Date)

        Public Sub New(ByVal Año As Integer, ByVal Periodo As Integer, ByVal Historico As Boolean)
            Me.Año = Año
            Me.Periodo = Periodo
            Me.Historico = Historico
        End Sub
    End Structure

    Private Shared Function Periodo(ByVal data As stEstadoPrecintas) As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("Año", data.Año))
        f.Add(New NumberFilterItem("Periodo", data.Periodo))
        Return New BdgHistoricoPrecintas().Filter(f)
    End Function

    ''' <summary>Whether the period has history rows and, if so, whether its declaration is filed (a row with a presentation date).</summary>
    <Task()> Public Shared Function ExistenPrecintasAñoPeriodo(ByVal data As stEstadoPrecintas, ByVal services As ServiceProvider) As BdgHistoricoPrecintasEnum
        Dim dt As DataTable = Periodo(data)
        If dt.Rows.Count = 0 Then Return BdgHistoricoPrecintasEnum.NoEstadoPrecintas
        If dt.Select("FechaPresentacion IS NOT NULL").Length > 0 Then Return BdgHistoricoPrecintasEnum.EstadoPrecintasPresentadas
        Return BdgHistoricoPrecintasEnum.EstadoPrecintasNoPresentadas
    End Function

    ''' <summary>Deletes the period's history rows not yet filed; whether any was deleted.</summary>
    <Task()> Public Shared Function BorrarEstadoPrecintas(ByVal data As stEstadoPrecintas, ByVal services As ServiceProvider) As Boolean
        Dim dt As DataTable = Periodo(data)
        Dim borrar As DataRow() = dt.Select("FechaPresentacion IS NULL")
        If borrar.Length = 0 Then Return False
        For Each dr As DataRow In borrar
            dr.Delete()
        Next
        BusinessHelper.UpdateTable(dt)
        Return True
    End Function

    ''' <summary>Writes the presentation date (none: unfiled) on every history row of the period; whether there was any.</summary>
    <Task()> Public Shared Function MarcarDeclaracionPresentada(ByVal data As stEstadoPrecintas, ByVal services As ServiceProvider) As Boolean
        Dim dt As DataTable = Periodo(data)
        If dt.Rows.Count = 0 Then Return False
        For Each dr As DataRow In dt.Rows
            dr("FechaPresentacion") = If(data.FechaPresentacion.HasValue, CObj(data.FechaPresentacion.Value), DBNull.Value)
        Next
        BusinessHelper.UpdateTable(dt)
        Return True
    End Function

End Class
