' Turns a budget into a work order: one task creates and numbers the work header from the budget
' row, then saves it and closes the budget. Another copies each budget job into the work order
' through stored procedures, then runs the per-job material, labour, centre, expense,
' miscellaneous and measurement tasks. For materials and labour, rows the caller supplies for a
' job are copied first, and the budget lines they do not cover are copied after them. The job copy
' needs an existing work order in data.IDObra. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Partial Public Class ObraCabecera
    Inherits BusinessHelper

    ''' <summary>
    ''' Builds the new header in the single row of a new form, saves it, and only then writes the
    ''' new IDObra, closed state and today's date back to the budget row. It returns the id and the
    ''' final number, including any class suffix.
    ''' </summary>
    <Task()> Public Shared Function GenerarObraCabecera(ByVal data As DatosGenerarObraDesdePresupuesto, ByVal services As ServiceProvider) As ResultObraCabecera

        Dim bPresup As New ObraPresupCabecera
        Dim dr As DataRow = bPresup.GetItemRow(data.IDPresup)
        'creamos la cabecera de obra
        Dim bObra As New ObraCabecera
        ' AddNewForm returns a table whose first row is the new record, so every later step writes
        ' into Rows(0).
        Dim frmObra As DataTable = bObra.AddNewForm()

        'Generamos el idObra
        frmObra.Rows(0)("IDObra") = AdminData.GetAutoNumeric


        'Numeramos la obra segun sea un Fijo o Constructora
        If Len(data.NObra) = 0 Then
            ' With no number supplied and a counter given, NObra takes that counter's provisional
            ' value from the counter table for "ObraCabecera"; if no counter row matches, NObra
            ' keeps its form default. With no counter, LoadDefaultCounterValue fills the row from
            ' the default counter for this entity and the NObra field.
            If Len(data.IDContador) > 0 Then
                frmObra.Rows(0)("IDContador") = data.IDContador

                Dim dtcontador As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, "ObraCabecera", services)
                Dim filas As DataRow() = dtcontador.Select("IDContador = '" & data.IDContador & "'")
                If Not IsNothing(filas) AndAlso filas.Length > 0 Then
                    frmObra.Rows(0)("NObra") = filas(0)("ValorProvisional")
                End If
            Else
                Dim data2 As New Contador.DatosDefaultCounterValue(frmObra.Rows(0), GetType(ObraCabecera).Name, "NObra")
                ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, data2, services)
            End If

        Else
            ' When the caller supplies the number, IDContador is cleared only if no counter was
            ' given; otherwise the column keeps its form default.
            If Length(data.IDContador) = 0 Then frmObra.Rows(0)("IDContador") = String.Empty
            frmObra.Rows(0)("NObra") = data.NObra

        End If

        ' The suffix is appended to whichever number was chosen above, e.g. "1024" becomes "1024C"
        ' for Constructora or "1024F" for Fijo; other classes keep the number unchanged.
        Select Case data.IDClase
            Case enumClaseObra.cConstructora
                frmObra.Rows(0)("NObra") = frmObra.Rows(0)("NObra") & "C"
            Case enumClaseObra.cFijo
                frmObra.Rows(0)("NObra") = frmObra.Rows(0)("NObra") & "F"
        End Select

        ' The maintenance type is set to cMontaje whatever the class.
        frmObra.Rows(0)("TipoMnto") = enumTipoObra.cMontaje
        frmObra.Rows(0)("DescObra") = dr("DescPresup")
        frmObra.Rows(0)("IDPresup") = dr("IDPresup")
        frmObra.Rows(0)("IDClase") = data.IDClase
        frmObra.Rows(0)("IdTipoObra") = dr("IdTipoObra")
        frmObra.Rows(0)("IDFormaPago") = dr("IDFormaPago")
        frmObra.Rows(0)("IDCondicionPago") = dr("IDCondicionPago")
        frmObra.Rows(0)("IDTipoIva") = dr("IDTipoIva")
        frmObra.Rows(0)("IDDiaPago") = dr("IDDiaPago")
        frmObra.Rows(0)("IDMoneda") = dr("IDMoneda")
        frmObra.Rows(0)("CambioA") = dr("CambioA")
        frmObra.Rows(0)("CambioB") = dr("CambioB")
        frmObra.Rows(0)("IDCentroGestion") = dr("IDCentroGestion")

        ' The address is copied whenever the budget has a customer. The four payment fields,
        ' already copied from the budget above, are replaced with the cached customer's values
        ' only when the budget also has IDEmpresa and left that field empty.
        If Length(dr("IDCliente")) > 0 Then
            frmObra.Rows(0)("IDCliente") = dr("IDCliente")
            frmObra.Rows(0)("IdDireccion") = dr("IdDireccion")
            If Length(dr("IDEmpresa")) > 0 Then
                Dim bcliente As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()

                Dim cliente As ClienteInfo = bcliente.GetEntity(dr("IDCliente"))

                If Length(dr("IDFormaPago")) = 0 Then frmObra.Rows(0)("IDFormaPago") = cliente.FormaPago
                If Length(dr("IDCondicionPago")) = 0 Then frmObra.Rows(0)("IDCondicionPago") = cliente.CondicionPago
                If Length(dr("IDTipoIva")) = 0 Then frmObra.Rows(0)("IDTipoIva") = cliente.TipoIVA
                If Length(dr("IDDiaPago")) = 0 Then frmObra.Rows(0)("IDDiaPago") = cliente.DiaPago
            End If
        End If


        ' The work's forecast ("Prev") amounts and margin take the budget's ("Presup") figures
        ' unchanged.
        frmObra.Rows(0)("ImpPrevA") = dr("ImpPresupA")
        frmObra.Rows(0)("MargenPrevTrabajo") = dr("MargenPresupTrabajo")
        frmObra.Rows(0)("ImpPrevVentaA") = dr("ImpPresupVentaA")
        frmObra.Rows(0)("ImpQPrevA") = dr("ImpQPresupA")
        frmObra.Rows(0)("ImpQPrevVentaA") = dr("ImpQPresupVentaA")
        frmObra.Rows(0)("NumeroPedido") = dr("NumeroPedido")
        frmObra.Rows(0)("Texto") = dr("Texto")
        frmObra.Rows(0)("GastosGenerales") = dr("GastosGenerales")
        frmObra.Rows(0)("BeneficioIndustrial") = dr("BeneficioIndustrial")
        frmObra.Rows(0)("CoefBaja") = dr("CoefBaja")

        ' IDObra was already assigned from GetAutoNumeric, so the value written back to the budget
        ' does not depend on this save.
        bObra.Update(frmObra)

        dr("IDObra") = frmObra.Rows(0)("IDObra")
        dr("Estado") = EstadoPresup.cCerrado
        dr("FechaCierre") = System.DateTime.Today

        ' The budget is saved through dr.Table, the table GetItemRow returned.
        bPresup.Update(dr.Table)


        Dim result As New ResultObraCabecera
        result.IDObra = frmObra.Rows(0)("IDObra")
        result.NObra = frmObra.Rows(0)("NObra")
        Return result
    End Function

    ''' <summary>
    ''' idcontable is the sales account (CCVenta) of the project billing article, or empty when no
    ''' article is configured or it is not found.
    ''' </summary>
    <Task()> Public Shared Sub GenerarObraTrabajo(ByVal data As DatosGenerarObraDesdePresupuesto, ByVal services As ServiceProvider)

        Dim bParamObr As ParametroObra = services.GetService(Of ParametroObra)()
        Dim constructora As Boolean = bParamObr.GestionConstructoras
        Dim IDUDObra As String = bParamObr.AlmacenPredeterminado
        Dim IDArticuloProy As String = bParamObr.ArticuloFacturacionProyectos
        Dim idcontable As String = String.Empty
        If Length(IDArticuloProy) > 0 Then
            Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(IDArticuloProy)
            If dtArticulo.Rows.Count > 0 Then
                idcontable = dtArticulo.Rows(0).Item("CCVenta") & String.Empty
            End If
        End If

        ' Only Constructora work is marked as not billable; every other class is billable.
        Dim facturable As Boolean = (data.IDClase <> enumClaseObra.cConstructora)

        Dim dtTrabajosPresup As DataTable = New ObraTrabajoPresup().Filter(New NumberFilterItem("IDPresup", data.IDPresup), "Secuencia")

        If dtTrabajosPresup.Rows.Count > 0 Then
            Dim i As Integer = 1
            Dim dtTrabajosObra As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", data.IDObra), "Secuencia")

            ' Sequences go on from the count of existing jobs: with 3 jobs i starts at 30, and new
            ' jobs get 40, 50 and so on; with none they get 10, 20 and so on.
            If dtTrabajosObra.Rows.Count > 0 Then
                i = dtTrabajosObra.Rows.Count * 10
            Else
                i = 0
            End If

            For Each drTrabajoPresup As DataRow In dtTrabajosPresup.Select
                i += 10
                'Generamos el idTrabajo
                Dim IDTrabajoObra As Integer = AdminData.GetAutoNumeric
                Dim Usuario As String = AdminData.GetSessionInfo.UserName

                AdminData.ExecuteNonQuery("sp_GenerarObraTrabajo", False, data.IDObra, drTrabajoPresup("IDTrabajoPresup"), IDTrabajoObra, idcontable, facturable, constructora, i, Usuario)

                ' The same datos object is changed between tasks. IDArticulo and IDCContable, once
                ' set, stay for every later task. After the centre task, datos.datos is still
                ' dtCentros when the expense, miscellaneous and measurement tasks run.
                Dim datos As New datosConceptos(data.IDPresup, drTrabajoPresup("IDTrabajoPresup"), data.IDObra, IDTrabajoObra, facturable)
                datos.IDAlmacen = IDUDObra
                datos.datos = data.StDatos.dtMateriales
                datos.UserName = Usuario
                ProcessServer.ExecuteTask(Of datosConceptos)(AddressOf GenerarObraMaterial, datos, services)

                datos.IDArticulo = IDArticuloProy
                datos.IDCContable = idcontable
                datos.datos = data.StDatos.dtMod
                ProcessServer.ExecuteTask(Of datosConceptos)(AddressOf GenerarObraMOD, datos, services)

                datos.datos = data.StDatos.dtCentros
                ProcessServer.ExecuteTask(Of datosConceptos)(AddressOf GenerarObraCentro, datos, services)

                ProcessServer.ExecuteTask(Of datosConceptos)(AddressOf GenerarObraGasto, datos, services)

                ProcessServer.ExecuteTask(Of datosConceptos)(AddressOf GenerarObraVarios, datos, services)

                ProcessServer.ExecuteTask(Of datosConceptos)(AddressOf GenerarObraMedicion, datos, services)
            Next

        End If


    End Sub


    ''' <summary>
    ''' Reads the budget material lines for this budget and job. With no caller table, each line is
    ''' copied. Otherwise the caller rows for this job are copied first, then only the budget lines
    ''' whose IDLineaMaterial was not among them. The caller rows are used only when the budget has
    ''' at least one material line for the job.
    ''' </summary>
    <Task()> Public Shared Sub GenerarObraMaterial(ByVal data As datosConceptos, ByVal services As ServiceProvider)

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        f.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        Dim dtMateriales As DataTable = New DataEngine().Filter("frmObraPresupMaterial", f)
        If dtMateriales.Rows.Count > 0 Then
            Dim datosL As datosspGenerarObraMaterial
            If data.datos Is Nothing Then
                For Each dr As DataRow In dtMateriales.Select
                    datosL = New datosspGenerarObraMaterial(data, dr, services)
                    ProcessServer.ExecuteTask(Of datosspGenerarObraMaterial)(AddressOf spGenerarObraMaterial, datosL, services)
                Next

            Else
                ' The bound of -1 gives an empty array, which grows by one slot for each caller
                ' row.
                Dim IdLineasMaterialPadre(-1) As Object
                Dim sfilter As String

                For Each dr As DataRow In data.datos.Select("IDTrabajoPresup= " & data.IDTrabajoPresup)
                    datosL = New datosspGenerarObraMaterial(data, dr, services)
                    ProcessServer.ExecuteTask(Of datosspGenerarObraMaterial)(AddressOf spGenerarObraMaterial, datosL, services)

                    ReDim Preserve IdLineasMaterialPadre(UBound(IdLineasMaterialPadre) + 1)
                    IdLineasMaterialPadre(UBound(IdLineasMaterialPadre)) = dr("IDLineaMaterial")
                Next

                sfilter = String.Empty
                ' With no caller rows for the job, sfilter stays empty, and Select("") returns
                ' every budget line, so all of them are copied.
                If IdLineasMaterialPadre.Length > 0 Then
                    sfilter = "NOT (" & AdminData.ComposeFilter(New InListFilterItem("IDLineaMaterial", IdLineasMaterialPadre, FilterType.ArrayString)) & ")"
                End If
                For Each dr As DataRow In dtMateriales.Select(sfilter)
                    datosL = New datosspGenerarObraMaterial(data, dr, services)
                    ProcessServer.ExecuteTask(Of datosspGenerarObraMaterial)(AddressOf spGenerarObraMaterial, datosL, services)
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Each call takes a new id from GetAutoNumeric, and passes DBNull for any empty unit or
    ''' material id.
    ''' </summary>
    <Task()> Public Shared Sub spGenerarObraMaterial(ByVal data As datosspGenerarObraMaterial, ByVal services As ServiceProvider)

        AdminData.ExecuteNonQuery("sp_GenerarObraMaterial", False, data.IDObra, data.IDLineaMaterial, data.IDTrabajo, AdminData.GetAutoNumeric, data.IDAlmacen, _
                                      data.CCVenta, data.CCCompra, IIf(Length(data.IDUDInterna) > 0, data.IDUDInterna, DBNull.Value), IIf(Length(data.IDUDCompra) > 0, data.IDUDCompra, DBNull.Value) _
                                      , IIf(Length(data.IDUDVenta) > 0, data.IDUDVenta, DBNull.Value), data.Facturable, IIf(Length(data.IDMaterial) > 0, data.IDMaterial, DBNull.Value) _
                                      , data.UserName)

    End Sub

    ''' <summary>
    ''' Uses the same pattern as materials for labour lines. Without a caller table, the category is
    ''' passed as an empty string. With one, the caller rows pass their own IDCategoria, and the
    ''' remaining budget lines pass the budget's IDCategoria.
    ''' </summary>
    <Task()> Public Shared Sub GenerarObraMOD(ByVal data As datosConceptos, ByVal services As ServiceProvider)

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        f.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        Dim dtMOD As DataTable = New ObraPresupMOD().Filter(f)
        If dtMOD IsNot Nothing AndAlso dtMOD.Rows.Count > 0 Then
            If data.datos Is Nothing Then
                For Each dr As DataRow In dtMOD.Select
                    AdminData.ExecuteNonQuery("sp_GenerarObraMOD", False, data.IDObra, dr("IDLineaMOD"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, String.Empty, data.UserName)
                Next
            Else
                ' The array starts with one slot, and i starts at -1, so the first caller row
                ' fills slot 0 instead of growing it. The exclusion filter below is built even
                ' when no caller rows matched.
                Dim IdLineasMODPadre(0) As String
                Dim sfilter As String
                Dim dr2 As DataRow
                Dim i As Integer = -1
                For Each dr As DataRow In data.datos.Select("IDTrabajoPresup= " & data.IDTrabajoPresup)
                    AdminData.ExecuteNonQuery("sp_GenerarObraMOD", False, data.IDObra, dr("IDLineaMOD"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, dr("IDCategoria"), data.UserName)
                    i += 1
                    ReDim Preserve IdLineasMODPadre(i)
                    IdLineasMODPadre(i) = dr("IDLineaMOD")
                Next
                ' The list is composed with AdoFilterComposer into DataTable.Select syntax and
                ' negated, so that only budget lines absent from the caller rows are copied.
                sfilter = "NOT (" & New InListFilterItem("IDLineaMOD", IdLineasMODPadre, FilterType.ArrayString).Compose(New AdoFilterComposer) & ")"
                For Each dr2 In dtMOD.Select(sfilter)
                    AdminData.ExecuteNonQuery("sp_GenerarObraMOD", False, data.IDObra, dr2("IDLineaMOD"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, dr2("IDCategoria"), data.UserName)
                Next

            End If
        End If
    End Sub


End Class
