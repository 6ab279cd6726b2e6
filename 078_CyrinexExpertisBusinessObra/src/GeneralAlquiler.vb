''' <summary>The rental rules the invoicing of rentals shares.</summary>
Public Class GeneralAlquiler

    ''' <summary>A rental line whose minimum rental days are counted: when and how it was rented.</summary>
    <Serializable()> Public Class dataFechaRetornoDiasMinimos
        Public FechaAlquiler As Date
        Public TipoFactAlquiler As Integer
        Public IDArticulo As String
        Public IDObra As Integer
        Public HoraAlquiler As Object
        Public LimiteHora As Object

        Public Sub New(ByVal FechaAlquiler As Date, ByVal TipoFactAlquiler As Integer, ByVal IDArticulo As String, ByVal IDObra As Integer, ByVal HoraAlquiler As Object, ByVal LimiteHora As Object)
            Me.FechaAlquiler = FechaAlquiler
            Me.TipoFactAlquiler = TipoFactAlquiler
            Me.IDArticulo = IDArticulo
            Me.IDObra = IDObra
            Me.HoraAlquiler = HoraAlquiler
            Me.LimiteHora = LimiteHora
        End Sub
    End Class

    ''' <summary>
    ''' The last day a rental bills when it bills its article's minimum days (tbMaestroArticulo.
    ''' DiasMinimosAlquiler): that many days from the rental day, the rental day itself the first
    ''' (the next day when the article left after the day's time limit). Rentals billed by working
    ''' day count only the days that the project's calendar does not mark (TipoDia other than 0).
    ''' An article without minimum days gives the rental day itself.
    ''' </summary>
    <Task()> Public Shared Function ObtenerFechaRetornoDiasMinimos(ByVal data As dataFechaRetornoDiasMinimos, ByVal services As ServiceProvider) As Date
        Dim inicio As Date = data.FechaAlquiler.Date
        If Length(data.HoraAlquiler) > 0 AndAlso Length(data.LimiteHora) > 0 AndAlso IsDate(data.HoraAlquiler) AndAlso IsDate(data.LimiteHora) Then
            If CDate(data.HoraAlquiler).TimeOfDay > CDate(data.LimiteHora).TimeOfDay Then inicio = inicio.AddDays(1)
        End If

        Dim dias As Integer = 0
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(data.IDArticulo)
        If dtArt.Rows.Count > 0 Then dias = Nz(dtArt.Rows(0)("DiasMinimosAlquiler"), 0)
        If dias <= 1 Then Return inicio

        Dim laborables As Boolean = (data.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorDiasLaborables OrElse data.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorMesesDiasLaborables)
        If Not laborables Then Return inicio.AddDays(dias - 1)

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", data.IDObra))
        f.Add(New NumberFilterItem("TipoDia", FilterOperator.NotEqual, 0))
        f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, inicio))
        Dim noLaborables As New List(Of Date)
        For Each dr As DataRow In New CalendarioObra().Filter(f).Rows
            noLaborables.Add(CDate(dr("Fecha")).Date)
        Next
        Dim fecha As Date = inicio
        Dim contados As Integer = IIf(noLaborables.Contains(fecha), 0, 1)
        While contados < dias
            fecha = fecha.AddDays(1)
            If Not noLaborables.Contains(fecha) Then contados += 1
        End While
        Return fecha
    End Function

End Class
