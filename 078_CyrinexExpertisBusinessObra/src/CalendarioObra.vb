''' <summary>
''' The calendar of a project (tbCalendarioObra): one row a day that is not an ordinary working day,
''' its TipoDia saying why (1 a holiday; any value other than 0 a day not worked). The rental
''' invoicing takes these days out of the days it bills by working day; a rental may follow another
''' project's calendar (its IDObraCalendario), whose days it copies.
''' </summary>
Public Class CalendarioObra
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCalendarioObra"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>A project whose calendar takes the days of another's between two dates.</summary>
    <Serializable()> Public Class dataActualizarCalendario
        Public IDObraCalendario As Integer
        Public IDObra As Integer
        Public FechaInicio As Date
        Public FechaFin As Date

        Public Sub New(ByVal IDObraCalendario As Integer, ByVal IDObra As Integer, ByVal FechaInicio As Date, ByVal FechaFin As Date)
            Me.IDObraCalendario = IDObraCalendario
            Me.IDObra = IDObra
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
        End Sub
    End Class

    ''' <summary>
    ''' The project's days between the dates (both included) become those of the calendar project:
    ''' its own days in that span go, the calendar's are copied in.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCalendario(ByVal data As dataActualizarCalendario, ByVal services As ServiceProvider)
        If data.IDObraCalendario = data.IDObra Then Exit Sub
        Dim oCal As New CalendarioObra
        Dim dtDestino As DataTable = oCal.Filter(FiltroDias(data.IDObra, data.FechaInicio, data.FechaFin))
        For Each dr As DataRow In dtDestino.Rows
            dr.Delete()
        Next
        BusinessHelper.UpdateTable(dtDestino)

        Dim dtOrigen As DataTable = oCal.Filter(FiltroDias(data.IDObraCalendario, data.FechaInicio, data.FechaFin))
        Dim dtNuevo As DataTable = oCal.AddNew
        For Each drOrigen As DataRow In dtOrigen.Rows
            Dim dr As DataRow = dtNuevo.NewRow
            For Each dc As DataColumn In dtNuevo.Columns
                dr(dc.ColumnName) = drOrigen(dc.ColumnName)
            Next
            dr("IDObra") = data.IDObra
            dtNuevo.Rows.Add(dr)
        Next
        BusinessHelper.UpdateTable(dtNuevo)
    End Sub

    ''' <summary>A project that takes the calendar of another from a date on.</summary>
    <Serializable()> Public Class datosCopiaCalendarioObra
        Public IDObra As Integer
        Public FechaInicio As Date
        Public IDObraCalendario As Integer

        Public Sub New(ByVal IDObra As Integer, ByVal FechaInicio As Date, ByVal IDObraCalendario As Integer)
            Me.IDObra = IDObra
            Me.FechaInicio = FechaInicio
            Me.IDObraCalendario = IDObraCalendario
        End Sub
    End Class

    ''' <summary>The project's calendar from the date on becomes the calendar project's.</summary>
    <Task()> Public Shared Sub CopiaCalendarioObra(ByVal data As datosCopiaCalendarioObra, ByVal services As ServiceProvider)
        Dim datos As New dataActualizarCalendario(data.IDObraCalendario, data.IDObra, data.FechaInicio, Date.MaxValue.Date)
        ProcessServer.ExecuteTask(Of dataActualizarCalendario)(AddressOf ActualizarCalendario, datos, services)
    End Sub

    Private Shared Function FiltroDias(ByVal IDObra As Integer, ByVal FechaInicio As Date, ByVal FechaFin As Date) As Filter
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", IDObra))
        f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, FechaInicio.Date))
        f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, FechaFin.Date))
        Return f
    End Function

End Class
