''' <summary>
''' The standard cost of the articles (see ArticuloCosteEstandar.Calculo.vb): the article's own
''' standard price (tbMaestroArticulo PrecioEstandarA), and the cost built up along its main structure and route (the view
''' vNegOrdenFabricacionArticulo names them): the standard price of the components and the execution
''' time of the operations at their centre's hourly rate, up to an operation's sequence.
''' </summary>
Partial Public Class ArticuloCosteEstandar

    ''' <summary>A time (Tiempo) in a unit (UdTiempo) to express in hours.</summary>
    <Serializable()> Public Class DataTiempoOperacion
        Public Tiempo As Double
        Public UdTiempo As enumstdUdTiempo

        Public Sub New(ByVal Tiempo As Double, ByVal UdTiempo As enumstdUdTiempo)
            Me.Tiempo = Tiempo
            Me.UdTiempo = UdTiempo
        End Sub
    End Class

    ''' <summary>The time in hours: a day is 24 of them, a minute 1/60, a second 1/3600.</summary>
    <Task()> Public Shared Function TiempoOperacion(ByVal data As DataTiempoOperacion, ByVal services As ServiceProvider) As Double
        Select Case data.UdTiempo
            Case enumstdUdTiempo.Dias : Return data.Tiempo * 24
            Case enumstdUdTiempo.Minutos : Return data.Tiempo / 60
            Case enumstdUdTiempo.Segundos : Return data.Tiempo / 3600
            Case Else : Return data.Tiempo
        End Select
    End Function

    ''' <summary>The article's standard price (PrecioEstandarA); 0 for an unknown article.</summary>
    <Task()> Public Shared Function CosteEstandarPVP(ByVal IDArticulo As String, ByVal services As ServiceProvider) As Double
        Dim dt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return Nz(dt.Rows(0)("PrecioEstandarA"), 0)
    End Function

    ''' <summary>An article, the sequence of one of its operations and a number of pieces.</summary>
    <Serializable()> Public Class DataCosteEstandarSecuencia
        Public IDArticulo As String
        Public Secuencia As Integer
        Public Cantidad As Double

        Public Sub New(ByVal IDArticulo As String, ByVal Secuencia As Integer, ByVal Cantidad As Double)
            Me.IDArticulo = IDArticulo
            Me.Secuencia = Secuencia
            Me.Cantidad = Cantidad
        End Sub
    End Class

    ''' <summary>
    ''' The standard cost of Cantidad pieces made up to the operation Secuencia: per piece, the
    ''' components of its main structure whose sequence is not later (their standard price times their
    ''' quantity with its waste, Merma %) and the operations of its main route up to that sequence (the
    ''' execution time per piece in hours times the centre's TasaEjecucionA, divided by the production
    ''' factor when above 0).
    ''' </summary>
    <Task()> Public Shared Function CosteEstandarSecuencia(ByVal data As DataCosteEstandarSecuencia, ByVal services As ServiceProvider) As Double
        Dim dtArt As DataTable = New BE.DataEngine().Filter("vNegOrdenFabricacionArticulo", New StringFilterItem("IDArticulo", data.IDArticulo))
        If dtArt.Rows.Count = 0 Then Return 0
        Dim coste As Double = 0

        If Length(dtArt.Rows(0)("IDEstructura")) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
            f.Add(New StringFilterItem("IDEstructura", dtArt.Rows(0)("IDEstructura")))
            For Each comp As DataRow In New Estructura().Filter(f).Rows
                If Nz(comp("Secuencia"), 0) > data.Secuencia Then Continue For
                Dim precio As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf CosteEstandarPVP, comp("IDComponente") & String.Empty, services)
                coste += precio * Nz(comp("Cantidad"), 0) * (1 + Nz(comp("Merma"), 0) / 100)
            Next
        End If

        If Length(dtArt.Rows(0)("IDRuta")) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
            f.Add(New StringFilterItem("IDRuta", dtArt.Rows(0)("IDRuta")))
            f.Add(New NumberFilterItem("Secuencia", FilterOperator.LessThanOrEqual, data.Secuencia))
            Dim centros As EntityInfoCache(Of CentroInfo) = services.GetService(Of EntityInfoCache(Of CentroInfo))()
            For Each op As DataRow In New Ruta().Filter(f).Rows
                If Length(op("IDCentro")) = 0 Then Continue For
                Dim horas As Double = ProcessServer.ExecuteTask(Of DataTiempoOperacion, Double)(AddressOf TiempoOperacion, _
                                        New DataTiempoOperacion(Nz(op("TiempoEjecUnit"), 0), CType(Nz(op("UdTiempoEjec"), enumstdUdTiempo.Horas), enumstdUdTiempo)), services)
                Dim factor As Double = Nz(op("FactorProduccion"), 0)
                If factor <= 0 Then factor = 1
                coste += horas * centros.GetEntity(op("IDCentro")).TasaEjecucionA / factor
            Next
        End If

        Return coste * data.Cantidad
    End Function

End Class
