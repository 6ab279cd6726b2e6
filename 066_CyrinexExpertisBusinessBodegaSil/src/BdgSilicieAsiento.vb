''' <summary>
''' A SILICIE ledger entry (tbBdgSilicieAsiento): one movement of an establishment (NIFEs, SYNOLOREs)
''' as it is sent to the agency, numbered per establishment by its internal reference (NumRefInterno).
''' </summary>
Public Class BdgSilicieAsiento
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbBdgSilicieAsiento"

    ''' <summary>Width of the internal reference: its text sorts as its number does.</summary>
    Public Const LongitudNumReferenciaInterno As Integer = 10

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Highest internal reference of the establishment's entries (0 when it has none); the next entry
    ''' takes the following number.
    ''' </summary>
    <Task()> Public Shared Function GetMaxNumReferenciaInterno(ByVal synolor As String, ByVal services As ServiceProvider) As Integer
        Dim maximo As Integer = 0
        Dim dt As DataTable = New BdgSilicieAsiento().Filter(New StringFilterItem("SYNOLOREs", synolor), , "NumRefInterno")
        For Each dr As DataRow In dt.Rows
            Dim numero As Integer
            If Integer.TryParse(Nz(dr("NumRefInterno"), String.Empty).ToString.Trim, numero) AndAlso numero > maximo Then maximo = numero
        Next
        Return maximo
    End Function

    ''' <summary>
    ''' The internal reference as it is stored and sent: the number left-padded with zeros, so that the
    ''' entries ordered by their reference follow their numbers (41 gives 0000000041).
    ''' </summary>
    <Task()> Public Shared Function FormatoNumReferenciaInterno(ByVal numero As Integer, ByVal services As ServiceProvider) As String
        Return numero.ToString(New String("0"c, LongitudNumReferenciaInterno))
    End Function

#Region " Carga de movimientos "

    ''' <summary>What the ledger's load dialog chose: the model and its movement types, the period, the establishment.</summary>
    <Serializable()> Public Class dataGetMovimientosModeloSilicie
        Public IDModelo As String
        Public Apertura As Boolean
        Public FechaDesde As Date
        Public FechaHasta As Date
        Public IDTipos As List(Of Cyrinex.Expertis.Business.BodegaModelos.DataCargarDatos)
        Public NIF As String
        Public SYNOLOR As String

        Public Sub New(ByVal idModelo As String, ByVal apertura As Boolean, ByVal fechaDesde As Date, ByVal fechaHasta As Date, ByVal idTipos As List(Of Cyrinex.Expertis.Business.BodegaModelos.DataCargarDatos), ByVal nif As String, ByVal synolor As String)
            Me.IDModelo = idModelo
            Me.Apertura = apertura
            Me.FechaDesde = fechaDesde
            Me.FechaHasta = fechaHasta
            Me.IDTipos = idTipos
            Me.NIF = nif
            Me.SYNOLOR = synolor
        End Sub
    End Class

    ''' <summary>
    ''' Loads the establishment's stock movements of the period as pending SILICIE entries, one load
    ''' (tbBdgSilicieHistoricoCarga) per call. A movement is taken when its warehouse belongs to the
    ''' establishment (tbMaestroAlmacen.IDCAE = SYNOLOR) and its movement type carries one of the chosen
    ''' SILICIE movement codes (tbMaestroTipoMovimiento.TipoMovimientoSilicie, the model's movement types);
    ''' a movement already loaded is not loaded again. The opening load (Apertura) takes instead each
    ''' item's stock at the establishment before the start date, under the first chosen type.
    ''' </summary>
    <Task()> Public Shared Sub CargarMovimientosSilicie(ByVal data As dataGetMovimientosModeloSilicie, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.IDTipos Is Nothing OrElse data.IDTipos.Count = 0 Then
            ApplicationService.GenerateError("Debe seleccionar algún tipo de movimiento del modelo.")
        End If
        Dim codigos As List(Of String) = (From t In data.IDTipos Select t.IDModeloTipoMovimiento).Distinct.ToList

        Dim dtCarga As DataTable = New BdgSilicieHistoricoCarga().AddNewForm()
        Dim drCarga As DataRow = dtCarga.Rows(0)
        drCarga("IDModelo") = data.IDModelo
        drCarga("IDCAE") = data.SYNOLOR
        drCarga("FechaDesde") = data.FechaDesde
        drCarga("FechaHasta") = data.FechaHasta
        drCarga("Apertura") = data.Apertura
        drCarga("FechaCarga") = Date.Now

        Dim cmd As System.Data.Common.DbCommand = AdminData.GetCommand()
        cmd.CommandType = CommandType.Text
        If data.Apertura Then
            cmd.CommandText = "SELECT hm.IDArticulo, a.DescArticulo, a.IDUdInterna, SUM(hm.Cantidad) AS Cantidad " & _
                              "FROM tbHistoricoMovimiento AS hm " & _
                              "INNER JOIN tbMaestroAlmacen AS al ON hm.IDAlmacen = al.IDAlmacen " & _
                              "INNER JOIN tbMaestroArticulo AS a ON hm.IDArticulo = a.IDArticulo " & _
                              "WHERE al.IDCAE = @synolor AND hm.FechaDocumento < @desde " & _
                              "GROUP BY hm.IDArticulo, a.DescArticulo, a.IDUdInterna HAVING SUM(hm.Cantidad) <> 0"
        Else
            cmd.CommandText = "SELECT hm.IDLineaMovimiento, hm.IDArticulo, a.DescArticulo, a.IDUdInterna, hm.Cantidad, hm.FechaDocumento, hm.Documento, " & _
                              "tm.TipoMovimientoSilicie, tm.DifMenosSilicie, tm.TipoJustificanteSilicie " & _
                              "FROM tbHistoricoMovimiento AS hm " & _
                              "INNER JOIN tbMaestroAlmacen AS al ON hm.IDAlmacen = al.IDAlmacen " & _
                              "INNER JOIN tbMaestroTipoMovimiento AS tm ON hm.IDTipoMovimiento = tm.IDTipoMovimiento " & _
                              "INNER JOIN tbMaestroArticulo AS a ON hm.IDArticulo = a.IDArticulo " & _
                              "WHERE al.IDCAE = @synolor AND hm.FechaDocumento >= @desde AND hm.FechaDocumento < @hasta " & _
                              "AND NOT tm.TipoMovimientoSilicie IS NULL " & _
                              "ORDER BY hm.FechaDocumento, hm.IDLineaMovimiento"
        End If
        AddParameter(cmd, "@synolor", data.SYNOLOR)
        AddParameter(cmd, "@desde", data.FechaDesde.Date)
        If Not data.Apertura Then AddParameter(cmd, "@hasta", data.FechaHasta.Date.AddDays(1))
        Dim dtMovimientos As DataTable = CType(AdminData.Execute(cmd, ExecuteCommand.ExecuteReader), DataTable)

        ' Los movimientos ya cargados del establecimiento no se vuelven a cargar.
        Dim cargados As New HashSet(Of Integer)
        If Not data.Apertura Then
            Dim fCargados As New Filter
            fCargados.Add(New StringFilterItem("SYNOLOREs", data.SYNOLOR))
            fCargados.Add(New NumberFilterItem("TipoDocumento", enumBdgTipoDocumento.bdgtpdoMovimiento))
            For Each dr As DataRow In New BdgSilicieAsiento().Filter(fCargados, , "IDDocumentoInt").Rows
                If Not dr.IsNull("IDDocumentoInt") Then cargados.Add(CInt(dr("IDDocumentoInt")))
            Next
        End If

        Dim numRef As Integer = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf GetMaxNumReferenciaInterno, data.SYNOLOR, services)
        Dim dtAsientos As DataTable = New BdgSilicieAsiento().AddNew()
        For Each mov As DataRow In dtMovimientos.Rows
            Dim codigo As String
            If data.Apertura Then
                codigo = codigos(0)
            Else
                codigo = CStr(mov("TipoMovimientoSilicie"))
                If Not codigos.Contains(codigo, StringComparer.OrdinalIgnoreCase) Then Continue For
                If cargados.Contains(CInt(mov("IDLineaMovimiento"))) Then Continue For
            End If

            numRef += 1
            Dim dr As DataRow = dtAsientos.NewRow()
            dr("IDAsiento") = Guid.NewGuid()
            dr("IDHistoricoCarga") = drCarga("IDHistoricoCarga")
            dr("IDModelo") = data.IDModelo
            dr("IDModeloTipoMovimiento") = codigo
            dr("NIFEs") = data.NIF
            dr("SYNOLOREs") = data.SYNOLOR
            dr("NumRefInterno") = ProcessServer.ExecuteTask(Of Integer, String)(AddressOf FormatoNumReferenciaInterno, numRef, services)
            dr("TipoMovimiento") = codigo
            dr("IDArticulo") = mov("IDArticulo")
            dr("RefProducto") = mov("IDArticulo")
            dr("DescripcionProducto") = mov("DescArticulo")
            dr("UnidadMedida") = mov("IDUdInterna")
            dr("Cantidad") = Math.Abs(CDbl(Nz(mov("Cantidad"), 0)))
            dr("Apertura") = data.Apertura
            dr("EsAgregado") = False
            If data.Apertura Then
                dr("FechaMovimiento") = data.FechaDesde.Date
                dr("FechaRegistroContable") = data.FechaDesde.Date
            Else
                dr("FechaMovimiento") = mov("FechaDocumento")
                dr("FechaRegistroContable") = mov("FechaDocumento")
                dr("DifMenos") = mov("DifMenosSilicie")
                dr("TipoJustificante") = mov("TipoJustificanteSilicie")
                dr("NumJustificante") = mov("Documento")
                dr("TipoDocumento") = enumBdgTipoDocumento.bdgtpdoMovimiento
                dr("IDDocumentoInt") = mov("IDLineaMovimiento")
            End If
            dtAsientos.Rows.Add(dr)
        Next

        BusinessHelper.UpdateTable(dtCarga)
        If dtAsientos.Rows.Count > 0 Then BusinessHelper.UpdateTable(dtAsientos)
    End Sub

    ''' <summary>Whether the establishment's opening stock has already been loaded.</summary>
    <Task()> Public Shared Function ExisteMovimientoApertura(ByVal synolor As String, ByVal services As ServiceProvider) As Boolean
        Dim f As New Filter
        f.Add(New StringFilterItem("SYNOLOREs", synolor))
        f.Add(New BooleanFilterItem("Apertura", True))
        Return New BdgSilicieAsiento().Filter(f, , "IDAsiento").Rows.Count > 0
    End Function

    Private Shared Sub AddParameter(ByVal cmd As System.Data.Common.DbCommand, ByVal nombre As String, ByVal valor As Object)
        Dim p As System.Data.Common.DbParameter = cmd.CreateParameter()
        p.ParameterName = nombre
        p.Value = valor
        cmd.Parameters.Add(p)
    End Sub

#End Region

#Region " Agregados "

    ''' <summary>The aggregated lines chosen (the ledger's grid of aggregates) and the entries ticked that they group.</summary>
    <Serializable()> Public Class DataGeneraRegistrosAgregados
        Public Agregados As DataTable
        Public Asientos As DataTable

        Public Sub New(ByVal agregados As DataTable, ByVal asientos As DataTable)
            Me.Agregados = agregados
            Me.Asientos = asientos
        End Sub
    End Class

    ''' <summary>An aggregated entry and the view whose rows it groups.</summary>
    <Serializable()> Public Class dataRegistrosQueAgrega
        Public IDAsiento As Guid
        Public ViewName As String

        Public Sub New(ByVal idAsiento As Guid, ByVal viewName As String)
            Me.IDAsiento = idAsiento
            Me.ViewName = viewName
        End Sub
    End Class

    ''' <summary>Fields that make ticked entries one aggregated line (as the ledger groups them).</summary>
    Private Shared ReadOnly CamposAgregado() As String = {"SYNOLOREs", "Epigrafe", "CodigoEpigrafe", "CodigoNC", "RefProducto", "ClaveProducto", "TipoMovimiento", "UnidadMedida", "GradoAlcoholico"}

    ''' <summary>
    ''' Makes one pending entry for each chosen aggregated line, from the ticked pending entries that
    ''' share its establishment, day, product and movement: a copy of the first of them with their
    ''' quantities summed and a new internal reference. The grouped entries point at it
    ''' (IDAsientoAgregado) and are no longer sent on their own. Returns the message for the user.
    ''' </summary>
    <Task()> Public Shared Function GeneraRegistrosAgregados(ByVal data As DataGeneraRegistrosAgregados, ByVal services As ServiceProvider) As String
        If data Is Nothing OrElse data.Agregados Is Nothing OrElse data.Asientos Is Nothing OrElse data.Agregados.Rows.Count = 0 Then Return String.Empty
        Dim ids As List(Of Object) = (From r As DataRow In data.Asientos.Rows Where Not r.IsNull("IDAsiento") Select r("IDAsiento")).ToList
        If ids.Count = 0 Then Return String.Empty

        Dim obj As New BdgSilicieAsiento
        Dim dtAsientos As DataTable = obj.Filter(New InListFilterItem("IDAsiento", ids.ToArray, FilterType.Guid))
        Dim generados As Integer = 0
        For Each agregado As DataRow In data.Agregados.Rows
            Dim miembros As List(Of DataRow) = (From a As DataRow In dtAsientos.Rows _
                                               Where a.RowState <> DataRowState.Added AndAlso a.IsNull("IDAsientoAgregado") AndAlso Not CBool(Nz(a("EsAgregado"), False)) _
                                               AndAlso Length(a("NumAsiento")) = 0 AndAlso MismoAgregado(a, agregado) Select a).ToList
            If miembros.Count < 2 Then Continue For

            Dim synolor As String = CStr(miembros(0)("SYNOLOREs"))
            Dim numRef As Integer = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf GetMaxNumReferenciaInterno, synolor, services) + 1
            Dim nuevo As DataRow = dtAsientos.NewRow()
            nuevo.ItemArray = miembros(0).ItemArray
            nuevo("IDAsiento") = Guid.NewGuid()
            nuevo("NumRefInterno") = ProcessServer.ExecuteTask(Of Integer, String)(AddressOf FormatoNumReferenciaInterno, numRef, services)
            nuevo("Cantidad") = miembros.Sum(Function(m) CDbl(Nz(m("Cantidad"), 0)))
            nuevo("EsAgregado") = True
            nuevo("IDAsientoAgregado") = DBNull.Value
            nuevo("TipoDocumento") = DBNull.Value
            nuevo("IDDocumentoInt") = DBNull.Value
            nuevo("IDDocumentoGuid") = DBNull.Value
            nuevo("NDocumento") = DBNull.Value
            dtAsientos.Rows.Add(nuevo)
            For Each m As DataRow In miembros
                m("IDAsientoAgregado") = nuevo("IDAsiento")
            Next
            BusinessHelper.UpdateTable(dtAsientos)
            generados += 1
        Next
        Return ParseFormatString(AdminData.GetMessageText("Se han generado | registros agregados."), generados)
    End Function

    Private Shared Function MismoAgregado(ByVal asiento As DataRow, ByVal agregado As DataRow) As Boolean
        For Each campo As String In CamposAgregado
            If agregado.Table.Columns.Contains(campo) AndAlso asiento.Table.Columns.Contains(campo) Then
                If Not String.Equals(Nz(asiento(campo), String.Empty).ToString, Nz(agregado(campo), String.Empty).ToString, StringComparison.OrdinalIgnoreCase) Then Return False
            End If
        Next
        If agregado.Table.Columns.Contains("FechaMovimientoAgregado") AndAlso Not agregado.IsNull("FechaMovimientoAgregado") Then
            If asiento.IsNull("FechaMovimiento") OrElse CDate(asiento("FechaMovimiento")).Date <> CDate(agregado("FechaMovimientoAgregado")).Date Then Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Undoes a pending aggregated entry: its grouped entries are freed (sent on their own again) and
    ''' it is deleted. An aggregated entry already sent stays. Returns the message for the user.
    ''' </summary>
    <Task()> Public Shared Function EliminarAgregado(ByVal idAsiento As Guid, ByVal services As ServiceProvider) As String
        Dim obj As New BdgSilicieAsiento
        Dim dtAgregado As DataTable = obj.SelOnPrimaryKey(idAsiento)
        If dtAgregado.Rows.Count = 0 OrElse Not CBool(Nz(dtAgregado.Rows(0)("EsAgregado"), False)) Then
            ApplicationService.GenerateError("El asiento no es un registro agregado.")
        End If
        Dim numRefInterno As String = CStr(Nz(dtAgregado.Rows(0)("NumRefInterno"), String.Empty))
        If Length(dtAgregado.Rows(0)("NumAsiento")) > 0 Then
            ApplicationService.GenerateError("El registro agregado | ya se ha enviado, no se puede eliminar.", Quoted(numRefInterno))
        End If
        Dim dtMiembros As DataTable = obj.Filter(New GuidFilterItem("IDAsientoAgregado", idAsiento))
        For Each m As DataRow In dtMiembros.Rows
            m("IDAsientoAgregado") = DBNull.Value
        Next
        BusinessHelper.UpdateTable(dtMiembros)
        dtAgregado.Rows(0).Delete()
        BusinessHelper.UpdateTable(dtAgregado)
        Return ParseFormatString(AdminData.GetMessageText("Se ha eliminado el registro agregado | y se han liberado | registros."), Quoted(numRefInterno), dtMiembros.Rows.Count)
    End Function

    ''' <summary>The rows (of the ledger's view) of the entries an aggregated entry groups.</summary>
    <Task()> Public Shared Function RegistrosQueAgrega(ByVal data As dataRegistrosQueAgrega, ByVal services As ServiceProvider) As DataTable
        Return New DataEngine().Filter(data.ViewName, New GuidFilterItem("IDAsientoAgregado", data.IDAsiento))
    End Function

#End Region

End Class
