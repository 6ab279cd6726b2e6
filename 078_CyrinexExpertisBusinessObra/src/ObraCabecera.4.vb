' Builds project records from a budget's rows and copies one project into another. The Generar
' tasks each filter one budget-line table by IDPresup and IDTrabajoPresup and call a matching
' stored procedure once per row, passing a fresh autonumeric id and the shared values carried in
' datosConceptos. AddPresupEnObra generates the works, updates increments and recalculates totals,
' then links project and budget to each other. CopiarObra creates or reuses a target header,
' writes its IDObra into data.IDDestino for every later copy task, and runs the optional copies
' chosen in ConfiguracionCopia before recalculating. Option Compare Text makes string comparisons
' here case-insensitive, including the column-name checks in CopiarCabecera.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Obra.GeneralObras


Partial Public Class ObraCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Métodos generadores para v.3, creando un tipo de estructura por opcion"

#Region "Centros"

    ''' <summary>
    ''' Each budget centre line of this work is generated once, either with the centre chosen in
    ''' data.datos or, for lines data.datos doesn't mention, with the budget line's own IDCentro;
    ''' with no data.datos every line goes through with an empty centre.
    ''' </summary>
    <Task()> Public Shared Sub GenerarObraCentro(ByVal data As datosConceptos, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        f.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        dt = New ObraPresupCentro().Filter(f)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            ' With no selection table, String.Empty is passed in place of a centre for every
            ' budget line.
            If data.datos Is Nothing Then 'Se generan todos los datos
                Dim r() As DataRow = dt.Select
                For Each row As DataRow In r
                    AdminData.ExecuteNonQuery("sp_GenerarObraCentro", False, data.IDObra, row("IDLineaCentro"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, String.Empty, data.UserName)
                Next
            Else
                ' i starts at -1 so the first ReDim Preserve leaves arr with exactly one slot; arr
                ' collects each IDLineaCentro already generated from data.datos.
                Dim i As Integer = -1
                Dim arr(0) As String

                ' IDTrabajoPresup is concatenated straight into the expression, so it must be a
                ' numeric value for the Select to parse.
                For Each row As DataRow In data.datos.Select("IDTrabajoPresup= " & data.IDTrabajoPresup)
                    AdminData.ExecuteNonQuery("sp_GenerarObraCentro", False, data.IDObra, row("IDLineaCentro"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, row("IDCentro"), data.UserName)
                    i += 1
                    ReDim Preserve arr(i)
                    arr(i) = row("IDLineaCentro")
                Next

                Dim where As String = "NOT (" & New InListFilterItem("IDLineaCentro", arr).Compose(New AdoFilterComposer) & ")"
                For Each row As DataRow In dt.Select(where)
                    AdminData.ExecuteNonQuery("sp_GenerarObraCentro", False, data.IDObra, row("IDLineaCentro"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, row("IDCentro"), data.UserName)
                Next
            End If
        End If


    End Sub
#End Region

#Region "Gasto"
    ' Crea las líneas de Obra de tipo Gasto a partir de todas las líneas de presupuesto del tipo Gasto contenidas dentro de un 
    ' trabajo concreto de un presupuesto concreto
    <Task()> Public Shared Sub GenerarObraGasto(ByVal data As datosConceptos, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        f.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        ' Unlike the centre case there is no selection step; every expense line of the work is
        ' passed on.
        dt = New ObraPresupGasto().Filter(f)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each Row As DataRow In dt.Select
                ' The procedure receives the project, the budget line, the work, a new id,
                ' article, account, billable flag and user, in this positional order.
                AdminData.ExecuteNonQuery("sp_GenerarObraGasto", False, data.IDObra, Row("IDLineaGasto"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, data.UserName)
            Next
        End If


    End Sub

#End Region

#Region "Varios"
    <Task()> Public Shared Sub GenerarObraVarios(ByVal data As datosConceptos, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        f.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        ' Same pattern as expenses: every miscellaneous line of the budget work is generated with
        ' the shared article, account and billable values.
        dt = New ObraPresupVarios().Filter(f)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each Row As DataRow In dt.Select
                AdminData.ExecuteNonQuery("sp_GenerarObraVarios", False, data.IDObra, Row("IdLineaVarios"), data.IDTrabajo, AdminData.GetAutoNumeric, data.IDArticulo, data.IDCContable, data.Facturable, data.UserName)
            Next
        End If


    End Sub
#End Region

#Region "Medición"

    <Task()> Public Shared Sub GenerarObraMedicion(ByVal data As datosConceptos, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim dt As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
        f.Add(New NumberFilterItem("IDTrabajoPresup", data.IDTrabajoPresup))
        dt = New ObraPresupMedicion().Filter(f)

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            For Each Row As DataRow In dt.Select
                ' Measurements take fewer arguments than the other line types: no article,
                ' accounting account or billable flag is passed.
                AdminData.ExecuteNonQuery("sp_GenerarObraMedicion", False, data.IDObra, Row("IDMedicion"), data.IDTrabajo, AdminData.GetAutoNumeric, data.UserName)
            Next
        End If
    End Sub

#End Region

#Region "Incrementos"

    'Actualiza las lineas de ObraTrabajo en funcion de los Incrementos del Presupuesto con importe. Para que aparezcan en la posterior actualización del presupuesto
    <Task()> Public Shared Sub ActualizarIncrementos(ByVal IDPresup As Integer, ByVal services As ServiceProvider)
        ' Works on the whole budget at once, not per work, so it must run after all works have
        ' been generated.
        AdminData.ExecuteNonQuery("sp_GenerarObraActualizarIncrementos", False, IDPresup)

    End Sub

#End Region

#End Region


    ' Este proceso sólo se utiliza cuando se pase un presupuesto a obra y existiesen características en el presupuesto
    ' Añadimos las características al Objeto de obra
    <Task()> Public Shared Sub GenerarObraCaracteristica(ByVal data As DatosGenerarObraDesdePresupuesto, ByVal services As BE.BusinessProcesses.ServiceProvider)

        ' Filtered only by IDPresup, so characteristics belong to the budget as a whole; each one
        ' is inserted with its own new autonumeric id.
        Dim dt As DataTable = New ObraPresupCaracteristica().Filter(New FilterItem("IDPresup", FilterOperator.Equal, data.IDPresup))
        If dt.rows.count > 0 Then
            For Each row As DataRow In dt.Rows

                AdminData.ExecuteNonQuery("sp_GenerarObraCaracteristica", False, data.IDObra, row("IdCaracteristica"), AdminData.GetAutoNumeric)

            Next

        End If

    End Sub


    ' Pasa a obra un presupuesto, que representa al Objeto de Obra
    <Task()> Public Shared Sub AddPresupEnObra(ByVal data As DatosGenerarObraDesdePresupuesto, ByVal services As BE.BusinessProcesses.ServiceProvider)

        ' The table only serves to check that the budget has works; its rows are not handed to
        ' GenerarObraTrabajo, which receives just data.
        Dim dt As DataTable = New ObraTrabajoPresup().Filter(New NumberFilterItem("IDPresup", data.IDPresup), "Secuencia")

        ' Order matters: works must exist before increments update their lines, and RecalcularObra
        ' runs last so the totals include both.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then  ' Debemos recorrer todos los trabajos del presupuesto y crear los trabajos en la obra
            'COPIAMOS TRABAJOS
            ProcessServer.ExecuteTask(Of DatosGenerarObraDesdePresupuesto)(AddressOf GenerarObraTrabajo, data, services)
            'Actualziar incrementos
            ProcessServer.ExecuteTask(Of Integer)(AddressOf ActualizarIncrementos, data.IDPresup, services)

            'PLEGAMOS LA OBRA RECALCULAMOS LOS IMPORTES TOALES DEL TRABAJO
            ProcessServer.ExecuteTask(Of Integer)(AddressOf RecalcularObra, data.IDObra, services)

            ' Obtenemos el registro de la Obra
            Dim dr As DataRow = New ObraCabecera().GetItemRow(data.IDObra)
            ' The project keeps a budget it is already linked to, while the budget is always
            ' pointed at this project, set to Aprobado and closed today.
            If Length(dr("IDPresup")) = 0 Then
                dr("IDPresup") = data.IDPresup
                UpdateTable(dr.Table)
            End If
            ' Obtenemos el registro del presupuesto
            Dim drPresup As DataRow = New ObraPresupCabecera().GetItemRow(data.IDPresup)
            drPresup("IDObra") = data.IDObra
            drPresup("Estado") = EnumObraPresupEstado.Aprobado
            drPresup("FechaCierre") = Date.Today
            UpdateTable(drPresup.Table)

        End If

    End Sub
    ''' <summary>
    ''' IDObra stays -1 and NObra unset when no target header is created or found, which is how
    ''' callers can tell nothing was copied.
    ''' </summary>
    <Task()> Public Shared Function CopiarObra(ByVal data As dataCopiaObra, ByVal services As BE.BusinessProcesses.ServiceProvider) As ResultadoCopiaObra
        ' Creamos el resultado
        Dim oResultado As New ResultadoCopiaObra
        oResultado.IDObra = -1

        ' Copiamos la Cabecera
        Dim dt As DataTable = Nothing

        If data.GenerarCabecera Then
            dt = ProcessServer.ExecuteTask(Of dataCopiaObra, DataTable)(AddressOf CopiarCabecera, data, services)
        Else
            dt = New ObraCabecera().SelOnPrimaryKey(data.IDDestino)
        End If

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            ' Overwrites IDDestino with the real key; when the header was just created this is the
            ' only place the new id reaches the later copy tasks.
            data.IDDestino = dt.Rows(0)("IDObra")
            ProcessServer.ExecuteTask(Of dataCopiaObra)(AddressOf CopiarTrabajo, data, services)
            ProcessServer.ExecuteTask(Of dataCopiaObra)(AddressOf ActualizarIncrementosCopiaObra, data, services)
            If data.ConfiguracionCopia.CopiarRecursos Then ProcessServer.ExecuteTask(Of dataCopiaObra)(AddressOf CopiarRecursos, data, services)
            If data.ConfiguracionCopia.CopiarCaracteristicas Then ProcessServer.ExecuteTask(Of dataCopiaObra)(AddressOf CopiarCaracteristica, data, services)
            If data.ConfiguracionCopia.CopiarAnalitica Then ProcessServer.ExecuteTask(Of dataCopiaObra)(AddressOf CopiarObraAnalitica, data, services)

            'PLEGAMOS LA OBRA RECALCULAMOS LOS IMPORTES TOTALES DEL TRABAJO
            ProcessServer.ExecuteTask(Of Integer)(AddressOf RecalcularObra, data.IDDestino, services)

            ' Sequence is renumbered only when copying into a project that already existed, where
            ' copied works are added alongside its own.
            If Not data.GenerarCabecera Then
                ProcessServer.ExecuteTask(Of datosRecalcularSecuencia)(AddressOf RecalcularSecuencia, New datosRecalcularSecuencia(data.IDDestino, TipoSecuencia.ObraTrabajo), services)
            End If

            oResultado.IDObra = dt.Rows(0)("IDObra")
            oResultado.NObra = dt.Rows(0)("NObra")
        End If

        Return oResultado
    End Function

#Region " Copiar Cabecera "

    ''' <summary>
    ''' Copies the origin header into a new row except identity, numbering, state, totals, counter,
    ''' class and budget columns, then sets a new id, the configured class and draft state.
    ''' </summary>
    <Task()> Public Shared Function CopiarCabecera(ByVal data As dataCopiaObra, ByVal services As BE.BusinessProcesses.ServiceProvider) As DataTable
        Dim oObra As New ObraCabecera
        Dim dtOrigen As DataTable = oObra.SelOnPrimaryKey(data.IDOrigen)
        Dim dtDestino As DataTable = oObra.AddNew

        Dim drDestino As DataRow = dtDestino.NewRow
        For Each dc As System.Data.DataColumn In dtOrigen.Columns
            If dc.ColumnName <> "IDObra" And _
               dc.ColumnName <> "NObra" And _
               dc.ColumnName <> "Estado" And _
               dc.ColumnName <> "EstadoFactura" And _
               dc.ColumnName <> "ImpPrevA" And _
               dc.ColumnName <> "MargenPrevTrabajo" And _
               dc.ColumnName <> "ImpPrevVentaA" And _
               dc.ColumnName <> "MargenRealTrabajo" And _
               dc.ColumnName <> "ImpRealA" And _
               dc.ColumnName <> "ImpFactA" And _
               dc.ColumnName <> "ImpQPrevA" And _
               dc.ColumnName <> "ImpQPrevVentaA" And _
               dc.ColumnName <> "ImpQRealA" And _
               dc.ColumnName <> "ImpQFactA" And _
               dc.ColumnName <> "IDContador" And _
               dc.ColumnName <> "IDClase" And _
               dc.ColumnName <> "IDPresup" Then

                ' Origin columns absent from the new row's table are skipped instead of raising an
                ' error.
                If drDestino.Table.Columns.Contains(dc.ColumnName) Then
                    drDestino(dc.ColumnName) = dtOrigen.Rows(0)(dc.ColumnName)
                End If
            End If
        Next dc
        drDestino("IDObra") = AdminData.GetAutoNumeric
        drDestino("IDClase") = data.ConfiguracionCopia.IDClase
        drDestino("Estado") = BusinessEnum.enumocEstado.ocBorrador 'Insert como Borrador
        ' Enviar o no el IDOrigen, esto se define mediante un check en el formulario de configuración
        If Not data.ConfiguracionCopia.SinOrigen Then
            ' Enviar valor
            drDestino("IDObraOrigen") = data.IDOrigen
        Else
            ' Parámetro !Dejamos en blanco el campo!
            drDestino("IDObraOrigen") = DBNull.Value
            ' Según el parámetro remite al Contador definido en el maestro
            If Len(data.ConfiguracionCopia.NDestino) = 0 Then
                ' o si se ha definido un contador en la consulta, bienvenido sea
                If Length(data.ConfiguracionCopia.IDContador) > 0 Then
                    ' A counter given in the copy configuration takes precedence over the master's
                    ' default counter.
                    drDestino("IDContador") = data.ConfiguracionCopia.IDContador
                Else
                    ' No remite a Contador y si se ha definido un Contador por defecto
                    Dim oDefConstandData As New General.Contador.DatosDefaultCounterValue(drDestino, GetType(ObraCabecera).Name, "NObra")
                    ProcessServer.ExecuteTask(Of General.Contador.DatosDefaultCounterValue)(AddressOf General.Contador.LoadDefaultCounterValue, oDefConstandData, services)
                End If
            Else
                ' Enviar valor
                drDestino("NObra") = data.ConfiguracionCopia.NDestino
            End If
        End If
        ' The new row must be added to the table before Update, or nothing is inserted.
        dtDestino.Rows.Add(drDestino)

        ' CopiarObra reads IDObra and NObra from the first row of this returned table.
        Return oObra.Update(dtDestino)
    End Function

#End Region

#Region " Copiar Tablas de Analítica de Obra y Recursos "

    ''' <summary>
    ''' Copies every analytic row of the origin project to the destination, one new row per origin
    ''' row, in a single Update.
    ''' </summary>
    <Task()> Public Shared Sub CopiarObraAnalitica(ByVal data As dataCopiaObra, ByVal services As BE.BusinessProcesses.ServiceProvider)
        Dim oAna As New ObraAnalitica
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", FilterOperator.Equal, data.IDOrigen))

        Dim dtOrigen As DataTable = oAna.Filter(f)
        Dim dtDestino As DataTable = oAna.AddNew()

        For Each dr2 As DataRow In dtOrigen.Rows
            Dim dr3 As DataRow = dtDestino.NewRow
            dr3("IDObra") = data.IDDestino   ' Nueva Obra
            For Each dc As DataColumn In dtOrigen.Columns
                Select Case dc.ColumnName
                    ' The empty Case skips these columns, so IDObra keeps the destination value
                    ' set above and the amounts are not carried over.
                    Case "IDObra", "Importe", "ImporteA", "ImporteB"
                    Case Else
                        If dr3.Table.Columns.Contains(dc.ColumnName) Then _
                            dr3(dc.ColumnName) = dr2(dc.ColumnName)
                End Select
            Next
            dtDestino.Rows.Add(dr3)
        Next

        oAna.Update(dtDestino)
    End Sub

#End Region

End Class
