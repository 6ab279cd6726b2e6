''' <summary>
''' New cost budgets and simulations of an article (192 PresupuestoSimulacion, its "new" dialog).
''' </summary>
Partial Public Class PresupuestoCosteEstandar

    ''' <summary>
    ''' Makes a budget of the destination article (IDDestino) and returns its header. From an
    ''' article (Source Articulos): the components of its structure as materials at their standard
    ''' price, and the operations of the route given (internal ones at their centre's execution
    ''' rate, external ones as subcontracting); from a budget or simulation (IDSource): a copy of
    ''' it with its lines. An estimate (Tipo Estimado) takes its number from the counter given; a
    ''' simulation has none. The costs add up to the standard cost, which is the sale price until
    ''' margins are given.
    ''' </summary>
    Public Function NuevoPresupuesto(ByVal Source As enumpceFuente, ByVal IDSource As String, ByVal IDDestino As String, ByVal IDRuta As String, _
                                     ByVal IDEstructura As String, ByVal Tipo As enumpceTipoCoste, ByVal IDContador As String, _
                                     Optional ByVal IDCliente As String = Nothing, Optional ByVal IDEmpresa As String = Nothing) As DataTable
        ' The budget is made on the server, in one call of the session (as the screens' tasks run).
        Dim data As New DataNuevoPresupuesto(Source, IDSource, IDDestino, IDRuta, IDEstructura, Tipo, IDContador, IDCliente, IDEmpresa)
        Return CType(New DataEngine().ExecuteTask(GetType(PresupuestoCosteEstandar), "CrearPresupuesto", data), DataTable)
    End Function

    <Serializable()> Public Class DataNuevoPresupuesto
        Public Source As enumpceFuente
        Public IDSource As String
        Public IDDestino As String
        Public IDRuta As String
        Public IDEstructura As String
        Public Tipo As enumpceTipoCoste
        Public IDContador As String
        Public IDCliente As String
        Public IDEmpresa As String
        Public Sub New(ByVal Source As enumpceFuente, ByVal IDSource As String, ByVal IDDestino As String, ByVal IDRuta As String, ByVal IDEstructura As String, _
                       ByVal Tipo As enumpceTipoCoste, ByVal IDContador As String, ByVal IDCliente As String, ByVal IDEmpresa As String)
            Me.Source = Source : Me.IDSource = IDSource : Me.IDDestino = IDDestino : Me.IDRuta = IDRuta : Me.IDEstructura = IDEstructura
            Me.Tipo = Tipo : Me.IDContador = IDContador : Me.IDCliente = IDCliente : Me.IDEmpresa = IDEmpresa
        End Sub
    End Class

    <Task()> Public Shared Function CrearPresupuesto(ByVal data As DataNuevoPresupuesto, ByVal services As ServiceProvider) As DataTable
        Dim Source As enumpceFuente = data.Source, IDSource As String = data.IDSource, IDDestino As String = data.IDDestino
        Dim IDRuta As String = data.IDRuta, Tipo As enumpceTipoCoste = data.Tipo, IDContador As String = data.IDContador
        Dim IDCliente As String = data.IDCliente, IDEmpresa As String = data.IDEmpresa
        Dim presupuestos As New PresupuestoCosteEstandar
        Dim cabecera As DataTable = presupuestos.AddNew()
        Dim c As DataRow = cabecera.NewRow
        Dim materiales As New PresupuestoCosteMaterial
        Dim dtMat As DataTable = materiales.AddNew()
        Dim operaciones As New PresupuestoCosteOperacion
        Dim dtOpe As DataTable = operaciones.AddNew()
        Dim varios As New PresupuestoCosteVarios
        Dim dtVar As DataTable = varios.AddNew()
        Dim id As Integer = AdminData.GetAutoNumeric()

        If Source = enumpceFuente.PresupuestoSimulacion AndAlso Length(IDSource) > 0 Then
            Dim origen As DataTable = presupuestos.SelOnPrimaryKey(CInt(IDSource))
            If origen.Rows.Count = 0 Then ApplicationService.GenerateError("El presupuesto | no existe.", IDSource)
            For Each col As DataColumn In cabecera.Columns
                If origen.Columns.Contains(col.ColumnName) Then c(col.ColumnName) = origen.Rows(0)(col.ColumnName)
            Next
            Dim f As New NumberFilterItem("IDPresupuesto", CInt(IDSource))
            Copiar(materiales.Filter(f), dtMat, "IDLineaMaterial", id)
            Copiar(operaciones.Filter(f), dtOpe, "IDLineaOperacion", id)
            Copiar(varios.Filter(f), dtVar, "IDLineaVarios", id)
        Else
            c("IDArticulo") = IDSource
            Dim art As DataTable = New Articulo().SelOnPrimaryKey(IDSource)
            If art.Rows.Count > 0 Then c("DescArticulo") = art.Rows(0)("DescArticulo")
            Dim articulos As New Articulo
            For Each e As DataRow In New ArticuloEstructura().Filter(New StringFilterItem("IDArticulo", IDSource)).Select("IDComponente <> ''")
                Dim m As DataRow = dtMat.NewRow
                m("IDLineaMaterial") = AdminData.GetAutoNumeric()
                m("IDPresupuesto") = id
                m("IDComponente") = e("IDComponente")
                m("IDArticulo") = IDDestino
                m("Merma") = 0
                Dim comp As DataTable = articulos.SelOnPrimaryKey(e("IDComponente"))
                If comp.Rows.Count > 0 Then
                    m("DescComponente") = comp.Rows(0)("DescArticulo")
                    m("PrecioStdA") = Nz(comp.Rows(0)("PrecioEstandarA"), 0)
                Else
                    m("PrecioStdA") = 0
                End If
                m("Cantidad") = Nz(e("Cantidad"), 0)
                m("CosteStdA") = m("Cantidad") * m("PrecioStdA")
                dtMat.Rows.Add(m)
            Next
            If Length(IDRuta) > 0 Then
                Dim fr As New Filter
                fr.Add(New StringFilterItem("IDArticulo", IDSource))
                fr.Add(New StringFilterItem("IDRuta", IDRuta))
                Dim centros As New Centro
                For Each r As DataRow In New Ruta().Filter(fr, "Secuencia").Rows
                    Dim o As DataRow = dtOpe.NewRow
                    For Each campo As String In New String() {"Secuencia", "TipoOperacion", "IDOperacion", "DescOperacion", "IDCentro", "FactorHombre", _
                                                              "TiempoPrep", "UdTiempoPrep", "TiempoEjecUnit", "UdTiempoEjec", "FactorProduccion"}
                        o(campo) = r(campo)
                    Next
                    o("IDLineaOperacion") = AdminData.GetAutoNumeric()
                    o("IDPresupuesto") = id
                    o("IDArticulo") = IDDestino
                    Dim tasa As Double = 0
                    If Length(r("IDCentro")) > 0 Then
                        Dim ct As DataTable = centros.SelOnPrimaryKey(r("IDCentro"))
                        If ct.Rows.Count > 0 Then tasa = Nz(ct.Rows(0)("TasaEjecucionA"), 0)
                    End If
                    o("TasaEjecucionA") = tasa
                    o("CosteOperacionA") = Nz(r("TiempoEjecUnit"), 0) * tasa
                    dtOpe.Rows.Add(o)
                Next
            End If
        End If

        c("IDPresupuesto") = id
        c("IDArticuloPresupuesto") = IDDestino
        If c.IsNull("DescArticulo") Then c("DescArticulo") = IDDestino
        c("Fecha") = Today
        c("Estado") = 0
        If Length(IDCliente) > 0 Then c("IDCliente") = IDCliente
        If Length(IDEmpresa) > 0 AndAlso cabecera.Columns.Contains("IdEmpresa") Then c("IdEmpresa") = IDEmpresa
        If Tipo = enumpceTipoCoste.Estimado Then
            If Length(IDContador) = 0 Then ApplicationService.GenerateError("El contador no existe o no está correctamente configurado")
            c("IDContador") = IDContador
            c("NPresupuesto") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, IDContador, services)
        Else
            c("IDContador") = DBNull.Value
            c("NPresupuesto") = DBNull.Value
        End If

        Dim mat As Double = dtMat.AsEnumerable().Sum(Function(r) CDbl(Nz(r("CosteStdA"), 0)))
        Dim ope As Double = dtOpe.AsEnumerable().Where(Function(r) CInt(Nz(r("TipoOperacion"), 0)) = enumtrTipoOperacion.trInterna).Sum(Function(r) CDbl(Nz(r("CosteOperacionA"), 0)))
        Dim ext As Double = dtOpe.AsEnumerable().Where(Function(r) CInt(Nz(r("TipoOperacion"), 0)) <> enumtrTipoOperacion.trInterna).Sum(Function(r) CDbl(Nz(r("CosteOperacionA"), 0)))
        Dim var As Double = dtVar.AsEnumerable().Sum(Function(r) CDbl(Nz(r("CosteVariosA"), 0)))
        If Source <> enumpceFuente.PresupuestoSimulacion Then
            c("CosteMatStdA") = mat : c("CosteOpeStdA") = ope : c("CosteExtStdA") = ext : c("CosteVarStdA") = var
            c("CosteStdA") = mat + ope + ext + var
            c("PVPA") = c("CosteStdA")
            c("PorcentajeBeneficio") = 0
        End If
        cabecera.Rows.Add(c)

        Dim paquete As New UpdatePackage
        paquete.Add(cabecera)
        If dtMat.Rows.Count > 0 Then paquete.Add(dtMat)
        If dtOpe.Rows.Count > 0 Then paquete.Add(dtOpe)
        If dtVar.Rows.Count > 0 Then paquete.Add(dtVar)
        BusinessHelper.UpdatePackage(paquete)
        Return presupuestos.SelOnPrimaryKey(id)
    End Function

    ''' <summary>The lines of a budget as new lines of another (new keys, its IDPresupuesto).</summary>
    Private Shared Sub Copiar(ByVal origen As DataTable, ByVal destino As DataTable, ByVal clave As String, ByVal IDPresupuesto As Integer)
        For Each r As DataRow In origen.Rows
            Dim n As DataRow = destino.NewRow
            For Each col As DataColumn In destino.Columns
                If origen.Columns.Contains(col.ColumnName) Then n(col.ColumnName) = r(col.ColumnName)
            Next
            n(clave) = AdminData.GetAutoNumeric()
            n("IDPresupuesto") = IDPresupuesto
            destino.Rows.Add(n)
        Next
    End Sub

End Class
