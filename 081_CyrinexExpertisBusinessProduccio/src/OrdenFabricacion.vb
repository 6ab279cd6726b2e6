' Manages manufacturing orders stored in tbOrdenFabricacion. It registers the tasks the engine
' runs when an order is added, deleted, validated or saved, and the field rules that fire when the
' article, dates or quantity change. The field rules keep an edited order consistent: picking an
' article fills in structure, route, parameters and warehouse, and a change of date or quantity
' recomputes the other end date from the article's lead time on the company calendar. The other
' shared tasks work on saved orders by IDOrden: closing and costing, state changes, reopening,
' work-in-progress valuation, component explosion and cost analysis with deviations. Option
' Compare Text makes every string = and <> here case-insensitive, including the ID comparisons in
' ValidarEstadoCantidades.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global

''' <summary>
''' Holds no instance state beyond the entity name, so the shared tasks create their own
''' OrdenFabricacion instances whenever they need to read, filter or select orders by key.
''' </summary>
Public Class OrdenFabricacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Entity name passed to the base helper. CalcularCostesOF also reuses it to read the order's
    ''' article and fabricated quantity directly through DataEngine.
    ''' </summary>
    Private Const cnEntidad As String = "tbOrdenFabricacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' AsignDefaultValues is queued after the base class's add-new tasks, so its values are written
    ''' last for the columns it sets.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf AsignDefaultValues)
    End Sub

    ''' <summary>
    ''' Gives a new order row its key, its counter-based number, its management centre and its
    ''' starting date, state and flags, in that order.
    ''' </summary>
    <Task()> Public Shared Sub AsignDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oDatosCtr As New Contador.DatosDefaultCounterValue
        Dim oDatosProd As New UsuarioCentroGestion.UsuarioCentroGestionInfo
        
        ' The row gets its IDOrden here, before the counter task is handed the same row.
        data("IDOrden") = AdminData.GetAutoNumeric

        ' The counter task gets the row itself, together with the entity type name and the field
        ' NOrden, so whatever it assigns lands directly in this new row.
        oDatosCtr.row = data
        oDatosCtr.EntityName = GetType(Produccion.OrdenFabricacion).Name
        oDatosCtr.FieldName = "NOrden"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDatosCtr, services)

        oDatosProd = ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, oDatosProd, services)
        
        ' The user's management centre is copied only when it is non-empty. CambioArticulo later
        ' reads IDCentroGestion to look for a default warehouse.
        If Len(oDatosProd.IDCentroGestion) > 0 Then data("IDCentroGestion") = oDatosProd.IDCentroGestion

        ' Each new order starts dated today, in state Planificado, and not marked as rework.
        ' Planificado is also the only state ComprobarEstado allows to be deleted.
        data("FechaCreacion") = Date.Today.Date
        data("Estado") = enumofEstado.Planificado
        data("Reproceso") = False

    End Sub


    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarEstado)
    End Sub

    ''' <summary>
    ''' Delete guard. Any Estado other than Planificado raises the error through
    ''' ApplicationService.GenerateError.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarEstado(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data("Estado") <> enumofEstado.Planificado Then
            ApplicationService.GenerateError("Sólo se permiten borrar aquellas Ordenes de Fabricación cuyo Estado sea 'Planificado'.")
        End If
    End Sub

    ''' <summary>
    ''' Maps each column to the handler the engine calls when that column changes. Columns not
    ''' listed here, such as IDAlmacen or the route and structure fields, have no rule in this
    ''' class.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Expertis.Engine.BE.BusinessRules
        Dim oBrl As New Expertis.Engine.BE.BusinessRules

        oBrl.Add("IDArticulo", AddressOf CambioArticulo)
        oBrl.Add("FechaCreacion", AddressOf CambioFechaCreacion)
        oBrl.Add("FechaInicio", AddressOf CambioFechaInicio)
        oBrl.Add("FechaFin", AddressOf CambioFechaFin)
        oBrl.Add("QFabricar", AddressOf CambioQFabricar)

        Return oBrl
    End Function
    ''' <summary>
    ''' Validates the chosen article against vNegOrdenFabricacionArticulo and copies its production
    ''' defaults into the row. It also looks up a default warehouse, or clears the warehouse when
    ''' the article is blanked.
    ''' </summary>
    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new value goes into Current first, so the lookups below and CambioFechaInicio,
        ' CambioFechaFin and CambioQFabricar see the article just chosen rather than the old one.
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("IDArticulo")) > 0 Then
            Dim dt As DataTable = New DataEngine().Filter("vNegOrdenFabricacionArticulo", New Expertis.Engine.StringFilterItem("IdArticulo", data.Current("IDArticulo")))
            ' An article is accepted only if the view returns a row for it. With no row the error
            ' is raised and no other field of the order is changed.
            If dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("El artículo seleccionado no es de tipo Fábrica o no está activo")
            Else
                data.Current("ParamMaterial") = Nz(dt.Rows(0)("ParamMaterial"), 0)
                ' ParamTerminado is forced to ObligatorioDefinirCantidades when the article uses a
                ' second unit or has NSerieObligatorio set. Otherwise it takes the view's value,
                ' with null read as 0. For example, an article without a second unit but with a
                ' mandatory serial number still gets ObligatorioDefinirCantidades.
                If ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ProcesoComunes.AplicarSegundaUnidad, data.Current("IDArticulo"), services) Then
                    data.Current("ParamTerminado") = enumofParametrosEntrada.ObligatorioDefinirCantidades
                Else
                    Dim oArt As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
                    Dim oArtInfo As ArticuloInfo = oArt.GetEntity(data.Current("IDArticulo"))
                    If oArtInfo.NSerieObligatorio Then
                        data.Current("ParamTerminado") = enumofParametrosEntrada.ObligatorioDefinirCantidades
                    Else
                        data.Current("ParamTerminado") = Nz(dt.Rows(0)("ParamTerminado"), 0)
                    End If
                End If
                data.Current("NivelPlano") = dt.Rows(0)("NivelPlano")
                ' The flag chooses between structure type and specific structure. Only one
                ' field is filled and the other is cleared, and CheckGeneralValues rejects
                ' rows where both end up filled.
                If CBool(dt.Rows(0)("TipoEstructura")) Then
                    data.Current("IDTipoEstructura") = dt.Rows(0)("IDTipoEstructura")
                    data.Current("IdEstructura") = Nothing
                Else
                    data.Current("IdEstructura") = dt.Rows(0)("IdEstructura")
                    data.Current("IDTipoEstructura") = Nothing
                End If
                If CBool(dt.Rows(0)("TipoRuta")) Then
                    data.Current("IDTipoRuta") = dt.Rows(0)("IDTipoRuta")
                    data.Current("IdRuta") = Nothing
                Else
                    data.Current("IdRuta") = dt.Rows(0)("IdRuta")
                    data.Current("IDTipoRuta") = Nothing
                End If

                ' -> Buscando un almacén predeterminado
                Dim oParams As New DataArtAlm
                oParams.IDArticulo = data.Current("IDArticulo")
                ' IDCentroGestion is passed only if Current has that key, with null turned into an
                ' empty string, so the warehouse lookup also works for rows without a management
                ' centre.
                oParams.IDCentroGestion = IIf(data.Current.ContainsKey("IDCentroGestion"), Nz(data.Current("IDCentroGestion"), String.Empty), String.Empty)
                Dim StrAlm As String = ProcessServer.ExecuteTask(Of DataArtAlm, String)(AddressOf ArticuloAlmacen.AlmacenPredeterminadoArticulo, oParams, services)
                ' -> Se encontró un almacén predeterminado para el artículo
                If Len(StrAlm) > 0 Then data.Current("IDAlmacen") = StrAlm
            End If
        Else
            ' Clearing the article also clears the warehouse, so the date and quantity rules skip
            ' their lead-time recalculation until both are set again.
            data.Current("IDAlmacen") = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Checks that the creation date is not later than the start or end date. The new date is read
    ''' from data.Value, because Current may still hold the previous creation date.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechaCreacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Fields that are empty or not dates stay at the Date default. The > Date.MinValue tests
        ' below treat that default as unset and skip the comparison. For example, a creation date
        ' two days after FechaInicio raises the first error, while an empty FechaFin skips the
        ' second check.
        Dim FechaCreacion As Date = Nothing, FechaInicio As Date = Nothing, FechaFin As Date = Nothing
        If IsDate(data.Current("FechaCreacion")) Then FechaCreacion = data.Current("FechaCreacion")
        If IsDate(data.Current("FechaInicio")) Then FechaInicio = data.Current("FechaInicio")
        If IsDate(data.Current("FechaFin")) Then FechaFin = data.Current("FechaFin")
        If IsDate(data.Value) Then FechaCreacion = data.Value

        If FechaInicio > Date.MinValue AndAlso FechaCreacion > FechaInicio Then
            ApplicationService.GenerateError("La fecha de creación no puede ser mayor que la fecha de inicio.")
        End If

        If FechaFin > Date.MinValue AndAlso _
            FechaCreacion > FechaFin Then
            ApplicationService.GenerateError("La fecha de creación no puede ser mayor que la fecha fin.")
        End If

    End Sub

    ''' <summary>
    ''' Recomputes FechaFin from the new start date plus the article's manufacturing lead time for
    ''' the current warehouse and quantity.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechaInicio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim plazo As Double

        ' Both the article and the warehouse are needed for CalcularPlazoFabrica. If either is
        ' missing, FechaFin is left as it is.
        If Length(data.Current("IDArticulo")) > 0 And Length(data.Current("IDAlmacen")) > 0 Then
            Dim oDatosArtCalculo As New Articulo.DatosArtCalculo
            oDatosArtCalculo.IDArticulo = data.Current("IDArticulo")
            oDatosArtCalculo.IDAlmacen = data.Current("IDAlmacen")
            oDatosArtCalculo.QFabricar = Nz(data.Current("QFabricar"), 0)
            ' The lead time is computed with a new ServiceProvider instead of the services passed
            ' in. Null QFabricar is sent as 0.
            plazo = ProcessServer.ExecuteTask(Of Articulo.DatosArtCalculo, Double)(AddressOf Articulo.CalcularPlazoFabrica, _
                                                                       oDatosArtCalculo, New ServiceProvider)
            ' A lead time of zero or less, or a new value that is not a date, leaves FechaFin
            ' unchanged. Otherwise SumarFechaCalendario adds plazo to the start date on the
            ' company calendar.
            If plazo > 0 Then
                If IsDate(data.Value) Then
                    Dim data2 As New CalendarioEmpresa.DatosOperFechaCalen
                    data2.Fecha = data.Value
                    data2.Plazo = plazo
                    data.Current("FechaFin") = ProcessServer.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf CalendarioEmpresa.SumarFechaCalendario, data2, services)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirror of CambioFechaInicio. The new end date minus the lead time, counted back by
    ''' RestarFechaCalendario, becomes FechaInicio.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechaFin(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim plazo As Double

        If Length(data.Current("IDArticulo")) > 0 And Length(data.Current("IDAlmacen")) > 0 Then
            Dim oDatosArtCalculo As New Articulo.DatosArtCalculo
            oDatosArtCalculo.IDArticulo = data.Current("IDArticulo")
            oDatosArtCalculo.IDAlmacen = data.Current("IDAlmacen")
            oDatosArtCalculo.QFabricar = Nz(data.Current("QFabricar"), 0)
            plazo = ProcessServer.ExecuteTask(Of Articulo.DatosArtCalculo, Double)(AddressOf Articulo.CalcularPlazoFabrica, _
                                                                        oDatosArtCalculo, New ServiceProvider)
            If plazo > 0 Then
                If IsDate(data.Value) Then
                    Dim data2 As New CalendarioEmpresa.DatosOperFechaCalen
                    data2.Fecha = data.Value
                    data2.Plazo = plazo
                    data.Current("FechaInicio") = ProcessServer.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf CalendarioEmpresa.RestarFechaCalendario, data2, services)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the lead time for the new quantity and moves FechaFin forward from the current
    ''' FechaInicio. The start date is kept as the anchor.
    ''' </summary>
    <Task()> Public Shared Sub CambioQFabricar(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim plazo As Double
        ' A non-numeric entry is replaced by 0 in data.Value, and that 0 is also the quantity sent
        ' to CalcularPlazoFabrica.
        If Not IsNumeric(data.Value) Then data.Value = 0
        If Length(data.Current("IDArticulo")) > 0 And Length(data.Current("IDAlmacen")) > 0 Then
            Dim oDatosArtCalculo As New Articulo.DatosArtCalculo
            oDatosArtCalculo.IDArticulo = data.Current("IDArticulo")
            oDatosArtCalculo.IDAlmacen = data.Current("IDAlmacen")
            oDatosArtCalculo.QFabricar = data.Value
            plazo = ProcessServer.ExecuteTask(Of Articulo.DatosArtCalculo, Double)(AddressOf Articulo.CalcularPlazoFabrica, _
                                                                        oDatosArtCalculo, New ServiceProvider)
            If plazo > 0 Then
                ' Nothing moves when FechaInicio is not a date, even if a lead time was found.
                If IsDate(data.Current("FechaInicio")) Then
                    Dim data2 As New CalendarioEmpresa.DatosOperFechaCalen
                    data2.Fecha = data.Current("FechaInicio")
                    data2.Plazo = plazo
                    data.Current("FechaFin") = ProcessServer.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf CalendarioEmpresa.SumarFechaCalendario, data2, services)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The tasks run in this order. CheckGeneralValues fills FechaCreacion before
    ''' ValidarNuevoContador reads its year. ComprobarEstadoOrden runs first and looks at the row
    ''' exactly as it was edited.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ComprobarEstadoOrden)
        validateProcess.AddTask(Of DataRow)(AddressOf CheckGeneralValues)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEstadoCantidades)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarNuevoContador)
        validateProcess.AddTask(Of DataRow)(AddressOf ComprobarFechaFinReal)

    End Sub

    ''' <summary>
    ''' Fills the default dates, then rejects rows that lack required fields or that give both, or
    ''' neither, of the paired route and structure fields.
    ''' </summary>
    <Task()> Public Shared Sub CheckGeneralValues(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' FechaCreacion defaults to today, and FechaInicio then defaults to FechaCreacion, so
        ' these two lines must stay in this order. An order with neither date gets both set to
        ' today.
        If Not (Length(data("FechaCreacion")) <> 0 AndAlso IsDate(data("FechaCreacion"))) Then data("FechaCreacion") = Date.Today.Date
        If Not (Length(data("FechaInicio")) <> 0 AndAlso IsDate(data("FechaInicio"))) Then data("FechaInicio") = data("FechaCreacion")
        ' FechaFin, article, warehouse and quantity have no default and must be present. Only
        ' emptiness is tested here, so a QFabricar of 0 passes.
        If Length(data("FechaFin")) = 0 Then ApplicationService.GenerateError("La Fecha Fin de la Orden es obligatoria.")
        If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El artículo de fábrica es obligatorio.")
        If Length(data("IDAlmacen")) = 0 Then ApplicationService.GenerateError("El almacén es obligatorio.")
        If Length(data("QFabricar")) = 0 Then ApplicationService.GenerateError("La cantidad a fabricar no es válida.")

        ' Exactly one of IdEstructura and IDTipoEstructura must be set: an error is raised when
        ' neither is set or when both are. The route block below applies the same rule to IdRuta
        ' and IDTipoRuta.
        If (Length(data("IdEstructura")) = 0 AndAlso Length(data("IDTipoEstructura")) = 0) Then
            ApplicationService.GenerateError("Es obligatorio especificar el código de estructura o el tipo de estructura.")
        Else
            If Length(data("IdEstructura")) > 0 And Length(data("IDTipoEstructura")) > 0 Then
                ApplicationService.GenerateError("El código de estructura y el tipo de estructura son excluyentes.")
            End If
        End If

        If (Length(data("IdRuta")) = 0 And Length(data("IDTipoRuta")) = 0) Then
            ApplicationService.GenerateError("Es obligatorio especificar el código de la ruta o el tipo de ruta.")
        Else
            If Length(data("IdRuta")) > 0 And Length(data("IDTipoRuta")) > 0 Then
                ApplicationService.GenerateError("El código de la ruta y el tipo de ruta son excluyentes.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Blocks edits to an existing order according to its state and the state of its route lines.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarEstadoOrden(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only modified rows whose Estado is unchanged are checked. New rows, and edits that
        ' change Estado itself, pass this task.
        If data.RowState = DataRowState.Modified Then
            If AreEquals(data("Estado"), data("Estado", DataRowVersion.Original)) Then

                Dim oInfo As OrdenRuta = New OrdenRuta
                Dim oFilt As Filter = New Filter
                oFilt.Add("IDOrden", FilterOperator.Equal, data("IDOrden"))
                ' Rows keeps only the order's OrdenRuta lines whose Estado is Programada.
                Dim Rows As List(Of DataRow) = (From c As DataRow In oInfo.Filter(oFilt) Where c("Estado") = enumofEstado.Programada Select c).ToList

                ' Terminada, Anulada and Programada orders cannot be edited at all. Any other
                ' state is blocked only when at least one of its route lines is Programada.
                If data("Estado") = enumofEstado.Terminada Then
                    ApplicationService.GenerateError("La orden de fabricación no se puede modificar, está terminada.")
                Else
                    If data("Estado") = enumofEstado.Anulada Then
                        ApplicationService.GenerateError("La orden de fabricación no se puede modificar, está anulada.")
                    Else
                        If data("Estado") = enumofEstado.Programada Then
                            ApplicationService.GenerateError("La orden de fabricación no se puede modificar, está programada.")
                        Else
                            If Rows.Count > 0 Then ApplicationService.GenerateError("La orden de fabricación no se puede modificar, hay líneas programadas.")
                        End If
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' A Terminada order must carry FechaFinReal. CerrarOFInt sets that date in the same step that
    ''' sets Terminada.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarFechaFinReal(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data("Estado") = enumofEstado.Terminada Then
            If data("FechaFinReal") Is DBNull.Value Then
                ApplicationService.GenerateError("La fecha Fin Real de la orden es obligatoria.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' For modified rows, checks whether the current state allows a change to the route source, the
    ''' quantity or the structure source. Because of the ElseIf chain, only the first kind of change
    ''' found is checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidarEstadoCantidades(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Modified Then

            ' Each value is concatenated with String.Empty, so DBNull compares as an empty string.
            ' A change counts only when the new value is non-empty, so blanking IDRuta or
            ' IDTipoRuta alone does not enter this branch.
            If (Length(data("IDRuta")) > 0 AndAlso data("IDRuta") & String.Empty <> data("IDRuta", DataRowVersion.Original) & String.Empty) OrElse _
               (Length(data("IDTipoRuta")) > 0 AndAlso data("IDTipoRuta") & String.Empty <> data("IDTipoRuta", DataRowVersion.Original) & String.Empty) Then
                ' A new route source is rejected once the order is Suspendida, Anulada or
                ' Terminada, or once any quantity has been started or fabricated. For example, an
                ' Iniciada order with QIniciada 0 and QFabricada 5 is rejected.
                If data("Estado") = enumofEstado.Suspendida Or data("Estado") = enumofEstado.Anulada Or data("Estado") = enumofEstado.Terminada Or data("QIniciada") > 0 Or data("QFabricada") > 0 Then
                    ApplicationService.GenerateError("El estado de la orden no permite modificar el origen de la lista de operaciones.")
                End If
            ElseIf Nz(data("QFabricar")) <> Nz(data("QFabricar", DataRowVersion.Original)) Then
                ' The quantity rule covers fewer states than the other two: Suspendida orders, and
                ' orders already in production, may still change QFabricar.
                If data("Estado") = enumofEstado.Anulada Or data("Estado") = enumofEstado.Terminada Then
                    ApplicationService.GenerateError("El estado de la orden no permite modificar la cantidad a fabricar.")
                End If
            ElseIf (Length(data("IDEstructura")) > 0 AndAlso Nz(data("IDEstructura")) <> Nz(data("IDEstructura", DataRowVersion.Original))) OrElse _
                   (Length(data("IDTipoEstructura")) > 0 AndAlso Nz(data("IDtipoEstructura")) <> Nz(data("IDtipoEstructura", DataRowVersion.Original))) Then
                ' Same state and quantity rule as the route branch. It is reached only when
                ' neither the route source nor QFabricar changed.
                If data("Estado") = enumofEstado.Suspendida Or data("Estado") = enumofEstado.Anulada Or data("Estado") = enumofEstado.Terminada Or data("QIniciada") > 0 Or data("QFabricada") > 0 Then
                    ApplicationService.GenerateError("El estado de la orden no permite modificar el origen de la lista de materiales.")
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rejects a new order whose NOrden already exists under the same IDContador in the same year
    ''' of FechaCreacion. The same number may therefore repeat in different years.
    ''' </summary>
    <Task()> Public Shared Sub ValidarNuevoContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then

            Dim oOfi As New OrdenFabricacion
            Dim oFD As New Filter
            oFD.Add(New StringFilterItem("IDContador", FilterOperator.Equal, data("IDContador")))
            oFD.Add(New StringFilterItem("NOrden", FilterOperator.Equal, data("NOrden")))
            ' FechaCreacion is already a date here, because CheckGeneralValues, registered
            ' earlier, defaults it. That is why .year can be read directly.
            oFD.Add(New NumberFilterItem("YEAR(FechaCreacion)", FilterOperator.Equal, data("FechaCreacion").year))

            Dim dt As DataTable = oOfi.Filter(oFD)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' The two | marks in the message line up with the two extra arguments: the order
                ' number and the year.
                ApplicationService.GenerateError("El Número de Orden de Fabricación | ya existe en el año |. " & vbNewLine & "Debe comprobar el número del contador en el Mantenimiento de Contadores.", data("NOrden"), data("FechaCreacion").year)
            End If

        End If
    End Sub

    ''' <summary>
    ''' CrearDocumento turns the UpdatePackage into a DocumentoOF, and each later task receives that
    ''' same document in the order registered. The ProcesoOF steps run before Comunes.UpdateDocument
    ''' and MarcarComoActualizado, and ProcesoPostUpdate runs after both, so reordering them changes
    ''' what each step sees.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of BE.UpdatePackage, DocumentoOF)(AddressOf ProcesoOF.CrearDocumento)
        updateProcess.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.AsignarValores)
        updateProcess.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ComprobarEstadoParaCerrar)
        updateProcess.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ControlarComponentes)
        updateProcess.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.RecalcularProgramacion)
        updateProcess.AddTask(Of DocumentoOF)(AddressOf Comunes.UpdateDocument)
        updateProcess.AddTask(Of DocumentoOF)(AddressOf Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DocumentoOF)(AddressOf ProcesoOF.ProcesoPostUpdate)

    End Sub

    ''' <summary>
    ''' Input for CalcularFecha. Fecha is the anchor date, Plazo is the number of days per minimum
    ''' lot and DblQ is the quantity. IDArticulo and IDAlmacen identify the article-warehouse record
    ''' that holds LoteMinimo. FechaInicio True subtracts days to give a start date; False adds them
    ''' to give an end date.
    ''' </summary>
    <Serializable()> _
     Public Class DatosCalcularFecha
        Public Fecha As DateTime
        Public Plazo As Integer
        Public DblQ As Double
        Public IDArticulo As String
        Public IDAlmacen As String
        Public FechaInicio As Boolean
    End Class

    ''' <summary>
    ''' Scales the lead time by the number of minimum lots needed for the quantity, then moves Fecha
    ''' by that many plain calendar days with AddDays, not by the company calendar.
    ''' </summary>
    <Task()> Public Shared Function CalcularFecha(ByVal data As DatosCalcularFecha, ByVal services As ServiceProvider) As Date

        Dim Aux As Double
        Dim Lote As Integer
        
        Dim oArtAlm As New ArticuloAlmacen
        Dim dtAux As DataTable = oArtAlm.SelOnPrimaryKey(data.IDArticulo, data.IDAlmacen)
        ' With no article-warehouse row, or a LoteMinimo of 0, Lote stays 0 and the unscaled Plazo
        ' is used.
        If Not dtAux Is Nothing AndAlso dtAux.Rows.Count > 0 Then
            Lote = CInt(dtAux.Rows(0)("LoteMinimo"))
        End If

        If Lote <> 0 Then
            Aux = data.DblQ / Lote
            ' The number of lots is rounded up to a whole number. For example, 25 / 10 = 2.5
            ' becomes 3 while 20 / 10 = 2 stays 2, so with Plazo 4 the result is 12 or 8 days.
            If Aux <> CInt(Aux) Then Aux = Int(Aux) + 1
            data.Plazo = Aux * data.Plazo
        End If

        If data.FechaInicio Then
            Return data.Fecha.AddDays(-data.Plazo)
        Else
            Return data.Fecha.AddDays(data.Plazo)
        End If
    End Function

    <Serializable()> _
     Public Class DatosCerrarOFDt
        Public Ordenes As DataTable
        Public FechaCierre As Date
    End Class
    ''' <summary>
    ''' Closes each order in data.Ordenes through CerrarOFInt, all with the same FechaCierre. It
    ''' returns a Hashtable from IDOrden to the Boolean result, and an IDOrden that appears twice
    ''' keeps only its last result.
    ''' </summary>
    <Task()> Public Shared Function CerrarOFDt(ByVal data As DatosCerrarOFDt, ByVal services As ServiceProvider) As Hashtable
        Dim oHash As New Hashtable
        For Each Dr As DataRow In data.Ordenes.Rows
            Dim oDatos As New DatosCerrarOFInt
            oDatos.IDOrden = Dr("IDOrden")
            oDatos.FechaCierre = data.FechaCierre
            oHash(Dr("IDOrden")) = ProcessServer.ExecuteTask(Of DatosCerrarOFInt, Boolean)(AddressOf CerrarOFInt, oDatos, services)
        Next
        Return oHash
    End Function
    <Serializable()> _
    Public Class DatosCerrarOFIntArray
        Public Ordenes As Integer()
        Public FechaCierre As Date
    End Class
    ''' <summary>
    ''' Same as CerrarOFDt, but taking an array of ids. It is an instance method, so it is called on
    ''' an OrdenFabricacion object.
    ''' </summary>
    Public Function CerrarOFIntArray(ByVal data As DatosCerrarOFIntArray, ByVal services As ServiceProvider) As Hashtable
        Dim oHash As New Hashtable
        For Each i As Integer In data.Ordenes
            Dim oDatos As New DatosCerrarOFInt
            oDatos.IDOrden = i
            oDatos.FechaCierre = data.FechaCierre
            oHash(i) = ProcessServer.ExecuteTask(Of DatosCerrarOFInt, Boolean)(AddressOf CerrarOFInt, oDatos, services)
        Next
        Return oHash
    End Function
    <Serializable()> _
    Public Class DatosCerrarOFInt
        Public IDOrden As Integer
        ''' <summary>
        ''' When FechaCierre is left at the default Date value, CerrarOFInt closes the order with
        ''' today's date.
        ''' </summary>
        Public FechaCierre As Date
    End Class
    ''' <summary>
    ''' Returns False only when IDOrden does not exist. An order already Terminada returns True
    ''' without any change.
    ''' </summary>
    <Task()> Public Shared Function CerrarOFInt(ByVal data As DatosCerrarOFInt, ByVal services As ServiceProvider) As Boolean
        Dim dtOrden As DataTable = New OrdenFabricacion().SelOnPrimaryKey(data.IDOrden)
        If dtOrden.Rows.Count > 0 Then
            If dtOrden.Rows(0)("Estado") <> enumofEstado.Terminada Then
                ' Actual costs are copied only when CalcularCostesOF returns a row. Estado and
                ' FechaFinReal are set in either case.
                Dim dt As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf CalcularCostesOF, data.IDOrden, services)
                If dt.Rows.Count > 0 Then
                    dtOrden.Rows(0)("CosteMatA") = dt.Rows(0)("CosteMatA")
                    dtOrden.Rows(0)("CosteOpeA") = dt.Rows(0)("CosteOpeA")
                    dtOrden.Rows(0)("CosteExtA") = dt.Rows(0)("CosteExtA")
                    dtOrden.Rows(0)("CosteVarA") = dt.Rows(0)("CosteVarA")
                End If
                dtOrden.Rows(0)("Estado") = enumofEstado.Terminada
                If data.FechaCierre = Nothing Then
                    dtOrden.Rows(0)("FechaFinReal") = Date.Today
                Else
                    dtOrden.Rows(0)("FechaFinReal") = data.FechaCierre
                End If
                ' The order is saved before ContabilizacionOFCierre runs, and the accounting step
                ' receives the same FechaFinReal that was saved.
                Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dtOrden)
                Dim oData As New ProcesoOF.DataCOFCierre(data.IDOrden, dtOrden.Rows(0)("FechaFinReal"))
                ProcessServer.ExecuteTask(Of ProcesoOF.DataCOFCierre)(AddressOf ProcesoOF.ContabilizacionOFCierre, oData, services)
                Return True
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function


    <Serializable()> _
     Public Class DatosCerrarOFDesdeOF
        Public DrOrden As DataRow
        Public FechaCierre As Date
    End Class

    ''' <summary>
    ''' Copies the four actual costs from CalcularCostesOF into the given row. It does not touch
    ''' Estado or FechaFinReal and saves nothing, so the caller's own update must persist the row.
    ''' </summary>
    <Task()> Public Shared Sub CerrarOFDesdeOF(ByVal data As DatosCerrarOFDesdeOF, ByVal services As ServiceProvider)

        Dim dt As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf CalcularCostesOF, CInt(data.DrOrden("IDOrden")), services)
        If dt.Rows.Count > 0 Then
            data.DrOrden("CosteMatA") = dt.Rows(0)("CosteMatA")
            data.DrOrden("CosteOpeA") = dt.Rows(0)("CosteOpeA")
            data.DrOrden("CosteExtA") = dt.Rows(0)("CosteExtA")
            data.DrOrden("CosteVarA") = dt.Rows(0)("CosteVarA")
        End If

    End Sub

    ''' <summary>
    ''' Sums an order's actual material, operation and subcontract costs, then adds various costs
    ''' from the article's ArticuloVarios lines. If IDOrden is 0 or less, no table is built and the
    ''' function returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function CalcularCostesOF(ByVal IDOrden As Integer, ByVal services As ServiceProvider) As DataTable
        If IDOrden > 0 Then

            Dim daEngine As New DataEngine
            Dim f As New Filter

            f.Add(New NumberFilterItem("IDOrden", IDOrden))
            ' Material cost adds Total over vCTLCICosteRealMat rows for the order with
            ' IDTipoMovimiento 4. The operation and subcontract views below are filtered on
            ' IDOrden alone. Null amounts count as 0.
            f.Add(New NumberFilterItem("IDTipoMovimiento", 4))

            Dim CosteMatA, CosteOpeA, CosteExtA, CosteVarA As Double

            Dim dtReal As DataTable = daEngine.Filter("vCTLCICosteRealMat", f)
            If Not dtReal Is Nothing AndAlso dtReal.Rows.Count > 0 Then
                For Each dr As DataRow In dtReal.Select
                    CosteMatA += Nz(dr("Total"), 0)
                Next
            End If

            Dim dtOpe As DataTable = daEngine.Filter("vCTLCICosteRealOpe", New NumberFilterItem("IDOrden", IDOrden))
            If Not dtOpe Is Nothing AndAlso dtOpe.Rows.Count > 0 Then
                For Each dr As DataRow In dtOpe.Select
                    CosteOpeA += Nz(dr("CosteOpe"), 0)
                Next
            End If

            Dim dtSub As DataTable = daEngine.Filter("vCTLCICosteRealSub", New NumberFilterItem("IDOrden", IDOrden))
            If Not dtSub Is Nothing AndAlso dtSub.Rows.Count > 0 Then
                For Each dr As DataRow In dtSub.Select
                    CosteExtA += Nz(dr("ImporteA"), 0)
                Next
            End If

            ' Calculamos el coste de los costes Varios
            Dim dt As DataTable = daEngine.Filter(cnEntidad, New NumberFilterItem("IDOrden", IDOrden), "IDArticulo,QFAbricada")
            Dim sIDArticulo As String = dt.Rows(0)("IDArticulo")
            Dim dtCostesVarios As DataTable = New ArticuloVarios().Filter(New StringFilterItem("IDArticulo", sIDArticulo))
            If Not dtCostesVarios Is Nothing AndAlso dtCostesVarios.Rows.Count > 0 Then
                For Each dr As DataRow In dtCostesVarios.Rows
                    ' Each line adds to CosteVarA according to Tipo, and the percentage types use
                    ' the three totals already summed. For example, with Mat 100, Ope 50 and Ext
                    ' 50: PorcTotal with Valor 10 adds 20, PorcImporte with Valor 10 adds 10, and
                    ' Importe with Valor 2 and QFabricada 30 adds 60. A Tipo outside these cases
                    ' adds nothing.
                    Select Case dr("Tipo")
                        Case enumCosteVarios.Importe
                            CosteVarA += (dr("Valor") * dt.Rows(0)("QFabricada"))

                        Case enumCosteVarios.PorcImporte
                            CosteVarA += (CosteMatA * (dr("Valor") / 100))

                        Case enumCosteVarios.PorcTotalOpe
                            CosteVarA += (CosteOpeA * (dr("Valor") / 100))

                        Case enumCosteVarios.PorcTotalSub
                            CosteVarA += (CosteExtA * (dr("Valor") / 100))

                        Case enumCosteVarios.PorcTotal
                            CosteVarA += ((CosteMatA + CosteOpeA + CosteExtA) * (dr("Valor") / 100))

                        Case enumCosteVarios.CosteStdPorcTotal
                            ' This case takes the article's value from
                            ' ArticuloCosteEstandar.CosteEstandarPVP and applies Valor as a
                            ' percentage of it.
                            Dim dblStd As Double = ProcessServer.ExecuteTask(Of String, Double)(AddressOf ArticuloCosteEstandar.CosteEstandarPVP, sIDArticulo, services)
                            CosteVarA += (dblStd * (dr("Valor") / 100))

                    End Select
                Next
            End If


            ' The result is a detached one-row table of four Doubles, so each caller copies the
            ' values by column name into its own order row.
            Dim dtUpd As New DataTable
            dtUpd.Columns.Add("CosteMatA", GetType(Double))
            dtUpd.Columns.Add("CosteOpeA", GetType(Double))
            dtUpd.Columns.Add("CosteExtA", GetType(Double))
            dtUpd.Columns.Add("CosteVarA", GetType(Double))

            Dim drOrd As DataRow = dtUpd.NewRow
            drOrd("CosteMatA") = CosteMatA
            drOrd("CosteOpeA") = CosteOpeA
            drOrd("CosteExtA") = CosteExtA
            drOrd("CosteVarA") = CosteVarA
            dtUpd.Rows.Add(drOrd)

            Return dtUpd

        End If
    End Function

    ''' <summary>
    ''' Recomputes and saves the four costs only for a Terminada order, and returns the cost table.
    ''' Any other state raises an error quoting the order number, and a missing order returns
    ''' Nothing.
    ''' </summary>
    <Task()> Public Shared Function ActualizarCostesOF(ByVal IDOrden As Integer, ByVal services As ServiceProvider) As DataTable
        Dim dtOrden As DataTable = New OrdenFabricacion().Filter(New FilterItem("IDOrden", FilterOperator.Equal, IDOrden))
        If Not dtOrden Is Nothing AndAlso dtOrden.Rows.Count > 0 Then
            If AreEquals(dtOrden.Rows(0)("Estado"), enumofEstado.Terminada) Then
                Dim dt As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf CalcularCostesOF, IDOrden, services)
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    dtOrden.Rows(0)("CosteMatA") = dt.Rows(0)("CosteMatA")
                    dtOrden.Rows(0)("CosteOpeA") = dt.Rows(0)("CosteOpeA")
                    dtOrden.Rows(0)("CosteExtA") = dt.Rows(0)("CosteExtA")
                    dtOrden.Rows(0)("CosteVarA") = dt.Rows(0)("CosteVarA")
                End If
                Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dtOrden)

                Return dt
            Else
                ApplicationService.GenerateError("La orden de fabricación | no está terminada.", "Nº " & dtOrden.Rows(0)("NOrden"))
            End If
        End If
        Return Nothing
    End Function

    <Serializable()> _
     Public Class DatosControlProdOFCompleta

        Public IDOrden As Integer
        Public QBuenas As Double
        Public QBuenas2 As Nullable(Of Double)
        Public Rechazadas As DataTable
        Public Dudosas As DataTable
        Public IDOperario As String
        Public FechaProduccion As Date
        Public TipoMovimientoSalida As enumTipoMovimiento
        Public DesgloseProductoTerminado As DataTable
        Public DesgloseMateriales As Hashtable
        Public IDArticuloFinal As String
        Public CerrarOF As Boolean

    End Class

    ''' <summary>
    ''' Values the work in progress of each order in DtOrden. It returns one row per order with the
    ''' quantity and cost (A and B) held between consecutive route operations, and orders with no
    ''' data stay at cost 0.
    ''' </summary>
    <Task()> Public Shared Function ValoracionEnCursoDt(ByVal DtOrden As DataTable, ByVal services As ServiceProvider) As DataTable
        Dim dtVal As New DataTable
        If DtOrden IsNot Nothing AndAlso DtOrden.Rows.Count > 0 Then
            dtVal.Columns.Add("IDOrden", GetType(Integer))
            dtVal.Columns.Add("CantidadEnCurso", GetType(Double))
            dtVal.Columns.Add("CosteEnCursoA", GetType(Double))
            dtVal.Columns.Add("CosteEnCursoB", GetType(Double))
            Dim Intentos As Integer = 0
            Dim NumIDordenes As Integer = 0
            Dim ListaIDOrden As String = String.Empty
            ' Order ids are queried in batches of at most 1000, and each batch's view rows are
            ' merged into dtEnCurso and dtMaterialesAImputar. For example, with 2500 orders,
            ' batches of 1000 and 1000 are sent, then the cap drops to the remaining 500 so that
            ' the last batch also triggers a query.
            Dim TopeIDordenes As Integer = IIf(DtOrden.Rows.Count <= 1000, DtOrden.Rows.Count, 1000)
            Dim dtEnCurso, dtMaterialesAImputar As DataTable
            For Each Row As DataRow In DtOrden.Select
                If NumIDordenes <= TopeIDordenes Then
                    Dim NewRow As DataRow = dtVal.NewRow
                    NewRow("IDOrden") = Row("IDOrden")
                    NewRow("CosteEnCursoA") = 0
                    NewRow("CosteEnCursoB") = 0
                    dtVal.Rows.Add(NewRow)

                    If Length(ListaIDOrden) > 0 Then ListaIDOrden &= ","
                    ListaIDOrden &= Row("IDOrden")
                    NumIDordenes += 1
                End If
                ' A batch is sent as soon as it reaches the cap, and then the list and the count
                ' restart from empty.
                If NumIDordenes = TopeIDordenes Then
                    If Length(ListaIDOrden) > 0 Then
                        ' -> Cálculo de las cantidades en curso
                        Dim f As New Filter
                        f.Add(New InListFilterItem("IDOrden", Split(ListaIDOrden, ","), FilterType.Numeric))
                        Dim dtEnCursoLote As DataTable = New DataEngine().Filter("vNegDatosValoracionEnCurso", f)
                        If dtEnCurso Is Nothing Then dtEnCurso = dtEnCursoLote Else dtEnCurso.Merge(dtEnCursoLote)
                        ' -> Datatable con los materiales a imputar
                        Dim dtMaterialesLote As DataTable = New DataEngine().Filter("vNegDatosValoracionEnCursoMateriales", f)
                        If dtMaterialesAImputar Is Nothing Then dtMaterialesAImputar = dtMaterialesLote Else dtMaterialesAImputar.Merge(dtMaterialesLote)
                    End If
                    Intentos += 1
                    ListaIDOrden = String.Empty
                    NumIDordenes = 0
                    ' -> Optimizaciones para órdenes muy grandes
                    If 1000 > (DtOrden.Rows.Count - 1000 * Intentos) Then TopeIDordenes = DtOrden.Rows.Count - 1000 * Intentos
                End If
            Next

            TopeIDordenes = IIf(DtOrden.Rows.Count <= 1000, DtOrden.Rows.Count, 1000)
            Intentos = 0
            If dtEnCurso.Rows.Count > 0 Then
                For Each RowVal As DataRow In dtVal.Select
                    Dim QCurso As Double = 0
                    Dim SumCosteMatA As Double = 0
                    Dim SumCosteMatB As Double = 0
                    Dim CosteOpeSiguiMatA As Double = 0
                    Dim CosteOpeSiguiMatB As Double = 0
                    If NumIDordenes > TopeIDordenes OrElse NumIDordenes = 0 Then
                        Intentos += 1
                        ' -> Optimizaciones para órdenes muy grandes
                        If NumIDordenes > TopeIDordenes Then
                            If 1000 > (DtOrden.Rows.Count / (1 + Intentos)) Then TopeIDordenes = DtOrden.Rows.Count - 1000
                        End If
                        NumIDordenes = 0
                    End If
                    If Not dtEnCurso Is Nothing Then
                        Dim dtLin As DataTable = dtEnCurso.Copy
                        ' An order's lines are sorted by Secuencia then IDOrdenRuta, so
                        ' rows(intRow + 1) is the next line in that order.
                        Dim rows As DataRow() = dtEnCurso.Select("IDOrden = " & RowVal("IDOrden"), "Secuencia, IDOrdenRuta")
                        If rows.Length > 0 Then
                            For intRow As Integer = 0 To rows.Length - 1

                                Dim QOpeSigui As Double = 0
                                Dim CosteManoObraN As Double = 0
                                Dim CosteManoObraP As Double = 0
                                Dim CosteOperSiguiMat As Double = 0
                                Dim CosteOperSiguiMatB As Double = 0

                                Dim Q As Double = rows(intRow)("QBuena")

                                ' A null or zero LoteMinimo is read as 1, so the preparation cost
                                ' is always divided by at least one unit.
                                Dim QLoteMin As Double = Nz(rows(intRow)("LoteMinimo"), 1)
                                If QLoteMin = 0 Then QLoteMin = 1
                                ' Only lines without IDOrdenRutaPadre are valued. A line that is
                                ' not Desglosado is costed on itself; a Desglosado line is costed
                                ' through its child lines.
                                If AreEquals(Length(rows(intRow)("IDOrdenRutaPadre")), 0) Then
                                    Dim drows As DataRow()
                                    If Not rows(intRow)("Desglosado") Then
                                        drows = dtLin.Select("IDOrden=" & RowVal("IDOrden") & " AND IDOrdenRuta=" & rows(intRow)("IDOrdenRuta"))
                                    Else
                                        drows = dtLin.Select("IDOrden=" & RowVal("IDOrden") & " AND IDOrdenRutaPadre=" & rows(intRow)("IDOrdenRuta"))
                                    End If
                                    For Each drow As DataRow In drows
                                        Dim TiempoOperacion As Double = Nothing
                                        Dim OperacionesN As Double = 0
                                        Dim OperacionesP As Double = 0
                                        Dim OperacionesA As Double = 0
                                        Dim OperacionesB As Double = 0
                                        Dim HOpeN As Double = 0
                                        Dim HOpeP As Double = 0
                                        Dim CosteOpeSiguiA As Double = 0
                                        Dim CosteOpeSiguiB As Double = 0
                                        Dim CosteOpeSubcN As Double = 0
                                        Dim CosteOpeSubcP As Double = 0

                                        ' Per-unit operation cost. For an internal operation,
                                        ' preparation time × preparation rate / lot, plus run time
                                        ' × run rate, plus FactorHombre × labour rate × run time,
                                        ' with times converted by
                                        ' GeneralProduccion.TiempoOperacion. For example, 2 × 30 /
                                        ' 10 + 0.5 × 20 + 1 × 16 × 0.5 = 24.
                                        Select Case CInt(drow("TipoOperacion"))

                                            Case 0 ' Tipo operacion interna

                                                Dim data As New GeneralProduccion.DataTiempoOper(drow("TiempoPrep"), drow("UdTiempoPrep"))
                                                TiempoOperacion = ProcessServer.ExecuteTask(Of GeneralProduccion.DataTiempoOper, Double)(AddressOf GeneralProduccion.TiempoOperacion, data, services)
                                                OperacionesN = (TiempoOperacion * drow("TasaPreparacionA")) / QLoteMin
                                                OperacionesP = (TiempoOperacion * drow("TasaPreparacionB")) / QLoteMin

                                                Dim data2 As New GeneralProduccion.DataTiempoOper(drow("TiempoEjecUnit"), drow("UdTiempoEjec"))
                                                TiempoOperacion = ProcessServer.ExecuteTask(Of GeneralProduccion.DataTiempoOper, Double)(AddressOf GeneralProduccion.TiempoOperacion, data2, services)
                                                OperacionesA = (TiempoOperacion * drow("TasaEjecucionA"))
                                                OperacionesB = (TiempoOperacion * drow("TasaEjecucionB"))

                                                HOpeN = (drow("FactorHombre") * drow("TasaManoObraA")) * TiempoOperacion
                                                HOpeP = (drow("FactorHombre") * drow("TasaManoObraB")) * TiempoOperacion

                                                CosteOpeSiguiA = OperacionesN + OperacionesA + HOpeN
                                                CosteOpeSiguiB = OperacionesP + OperacionesB + HOpeP

                                            Case 1 ' Tipo operación externa
                                                ' External operations take CosteOperacionEA and
                                                ' CosteOperacionEB from the top-level line
                                                ' rows(intRow), not from drow.
                                                CosteOpeSubcN = rows(intRow)("CosteOperacionEA")
                                                CosteOpeSubcP = rows(intRow)("CosteOperacionEB")
                                        End Select

                                        CosteManoObraN += CosteOpeSiguiA + CosteOpeSubcN
                                        CosteManoObraP += CosteOpeSiguiB + CosteOpeSubcP

                                    Next

                                    ' -> Coste de los materiales a imputar
                                    If Not dtMaterialesAImputar Is Nothing AndAlso dtMaterialesAImputar.Rows.Count > 0 Then
                                        ' Materials are matched to the operation by order and
                                        ' Secuencia and valued at standard price A and B.
                                        For Each RowMaterial As DataRow In dtMaterialesAImputar.Select("IDOrden=" & RowVal("IDOrden") & " AND Secuencia = " & rows(intRow)("secuencia"))
                                            CosteOperSiguiMat += RowMaterial("Cantidad") * RowMaterial("PrecioEstandarA")
                                            CosteOperSiguiMatB += RowMaterial("Cantidad") * RowMaterial("PrecioEstandarB")
                                        Next
                                    End If

                                    ' SumCosteMatA and SumCosteMatB carry the running per-unit
                                    ' cost of all operations up to this one within the order.
                                    SumCosteMatA += CosteManoObraN + CosteOperSiguiMat
                                    SumCosteMatB += CosteManoObraP + CosteOperSiguiMatB

                                    If ((intRow + 1) <> rows.Length) Then
                                        ' The quantity held after this operation is its QBuena
                                        ' minus everything the next line reported as good,
                                        ' rejected or doubtful. For example, with QBuena 10 here
                                        ' and 6 + 1 + 0 next, 3 units are held, and at a running
                                        ' cost of 5 they add 15. The last line holds nothing.
                                        QOpeSigui = Q - (rows(intRow + 1)("QBuena") + rows(intRow + 1)("QRechazada") + rows(intRow + 1)("QDudosa"))
                                        QCurso += QOpeSigui
                                    End If
                                    CosteOpeSiguiMatA += QOpeSigui * SumCosteMatA
                                    CosteOpeSiguiMatB += QOpeSigui * SumCosteMatB

                                End If
                            Next
                        End If
                    End If
                    NumIDordenes += 1
                    RowVal("CantidadEnCurso") = QCurso
                    RowVal("CosteEnCursoA") = CosteOpeSiguiMatA
                    RowVal("CosteEnCursoB") = CosteOpeSiguiMatB
                Next
            End If
        End If
        Return dtVal
    End Function
    <Task()> Public Shared Function ValoracionEnCurso(ByVal IDOrden As Integer, ByVal services As ServiceProvider) As DataTable
        ' Reads one order by key and runs the batch valuation on that single-row table.
        Dim dt As DataTable = New OrdenFabricacion().SelOnPrimaryKey(IDOrden)
        Return ProcessServer.ExecuteTask(Of DataTable, DataTable)(AddressOf ValoracionEnCursoDt, dt, services)
    End Function

    ''' <summary>
    ''' Builds the empty table with the column layout that ExplosionComponentesOF fills. The data
    ''' argument is not read.
    ''' </summary>
    <Task()> Public Shared Function CrearDatatableExplosion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtResult As New DataTable
        dtResult.Columns.Add("id", GetType(Integer))
        dtResult.Columns.Add("idpadre", GetType(Integer))
        dtResult.Columns.Add("IDEstrComp", GetType(Integer))
        dtResult.Columns.Add("IDOrden", GetType(Integer))
        dtResult.Columns.Add("NOrden", GetType(String))
        dtResult.Columns.Add("IDArticuloPadre", GetType(String))
        dtResult.Columns.Add("IDComponente", GetType(String))
        dtResult.Columns.Add("DescArticulo", GetType(String))
        dtResult.Columns.Add("Nivel", GetType(Integer))
        dtResult.Columns.Add("IDAlmacen", GetType(String))
        dtResult.Columns.Add("StockFisico", GetType(Double))
        dtResult.Columns.Add("QNecesaria", GetType(Double))
        dtResult.Columns.Add("QAFabricar", GetType(Double))
        dtResult.Columns.Add("QOfsExplosionadas", GetType(Double))
        dtResult.Columns.Add("PlazoFabricacion", GetType(Double))
        dtResult.Columns.Add("PlazoCalculado", GetType(Double))
        dtResult.Columns.Add("CapacidadDiaria", GetType(Integer))
        dtResult.Columns.Add("AplicarLoteMRP", GetType(Boolean))
        dtResult.Columns.Add("LoteMinimo", GetType(Integer))
        dtResult.Columns.Add("Prioridad", GetType(Integer))
        dtResult.Columns.Add("ParamMaterial", GetType(Integer))
        dtResult.Columns.Add("ParamTerminado", GetType(Integer))
        dtResult.Columns.Add("TipoEstructura", GetType(Boolean))
        dtResult.Columns.Add("IDTipoEstructura", GetType(String))
        dtResult.Columns.Add("IDEstructura", GetType(String))
        dtResult.Columns.Add("FechaInicio", GetType(Date))
        dtResult.Columns.Add("FechaFin", GetType(Date))

        Return dtResult
    End Function

    ''' <summary>
    ''' Expands an order into its components with sp_GeneracionOFComponente, works out each
    ''' component's lead time, and gives each component a start and end date. It returns Nothing
    ''' when the order does not exist or the procedure returns no rows.
    ''' </summary>
    <Task()> Public Shared Function ExplosionComponentesOF(ByVal IDOrden As Integer, ByVal services As ServiceProvider) As DataTable
        Dim dtOF As DataTable = New OrdenFabricacion().Filter(New FilterItem("IDOrden", FilterOperator.Equal, IDOrden, FilterType.Numeric))

        If dtOF.Rows.Count > 0 Then
            Dim sp As String = "sp_GeneracionOFComponente"
            Dim dt As DataTable = AdminData.Execute(sp, False, IDOrden)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim dtDefDT As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDatatableExplosion, Nothing, services)
                ' The view over the result table is sorted by id, so dv.Find can locate a parent
                ' row already added. Newly added rows are included because the view shows
                ' CurrentRows.
                Dim dv As New DataView(dtDefDT, Nothing, "id", DataViewRowState.CurrentRows)
                Dim fila As Integer
                Dim QAFabricar As Double
                ' Rows are handled in ascending id, so a parent's dates are found only when its id
                ' is smaller than its child's. If no parent is found (fila < 0), the child's dates
                ' stay empty.
                For Each row As DataRow In dt.Select(Nothing, "id asc")
                    QAFabricar = 0
                    Dim rowNew As DataRow = dtDefDT.NewRow
                    rowNew("id") = row("id")
                    rowNew("idpadre") = row("idpadre")
                    rowNew("IDOrden") = dtOF.Rows(0)("IDOrden")
                    If Length(dtOF.Rows(0)("NOrden")) > 0 Then
                        rowNew("NOrden") = dtOF.Rows(0)("NOrden")
                    End If
                    rowNew("IDArticuloPadre") = row("IDArticuloPadre")
                    rowNew("IDComponente") = row("IDComponente")
                    rowNew("DescArticulo") = row("DescArticulo")
                    rowNew("Nivel") = row("Nivel")
                    rowNew("IDAlmacen") = row("IDAlmacen")
                    rowNew("StockFisico") = row("StockFisico")
                    rowNew("QNecesaria") = row("QNecesaria")
                    rowNew("QAFabricar") = row("QAFabricar")
                    rowNew("QOfsExplosionadas") = row("QOfsExplosionadas")
                    rowNew("PlazoFabricacion") = row("PlazoFabricacion")
                    Dim oDatosArtCalculo As New Articulo.DatosArtCalculo
                    oDatosArtCalculo.plazo = row("PlazoFabricacion")
                    oDatosArtCalculo.LoteMRP = CBool(row("AplicarLoteMRP"))
                    oDatosArtCalculo.Lote = row("LoteMinimo")
                    oDatosArtCalculo.Capacidad = row("CapacidadDiaria")
                    oDatosArtCalculo.QFabricar = row("QAFabricar")
                    ' Despite its name, QAFabricar holds the lead time returned by
                    ' CalcularPlazoFabrica. It is stored as PlazoCalculado and used as the
                    ' calendar offset below.
                    QAFabricar = ProcessServer.ExecuteTask(Of Articulo.DatosArtCalculo, Double)(AddressOf Articulo.CalcularPlazoFabrica, _
                                                    oDatosArtCalculo, services)
                    rowNew("PlazoCalculado") = QAFabricar
                    rowNew("CapacidadDiaria") = row("CapacidadDiaria")
                    rowNew("AplicarLoteMRP") = row("AplicarLoteMRP")
                    rowNew("LoteMinimo") = row("LoteMinimo")
                    rowNew("Prioridad") = dtOF.Rows(0)("Prioridad")
                    rowNew("ParamMaterial") = dtOF.Rows(0)("ParamMaterial")
                    rowNew("ParamTerminado") = dtOF.Rows(0)("ParamTerminado")
                    rowNew("TipoEstructura") = row("TipoEstructura")
                    rowNew("IDTipoEstructura") = row("IDTipoEstructura")
                    rowNew("IDEstructura") = row("IDEstructura")
                    ' A root component starts its lead time before the order's FechaInicio. A
                    ' child component starts its own lead time before its parent's start,
                    ' counted on the company calendar; each ends (FechaFin, which the order
                    ' creation gives its order) when the one it goes into starts.
                    If row("idpadre") = 0 Then
                        Dim data2 As New CalendarioEmpresa.DatosOperFechaCalen
                        data2.Fecha = dtOF.Rows(0)("FechaInicio")
                        data2.Plazo = QAFabricar
                        rowNew("FechaInicio") = ProcessServer.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf CalendarioEmpresa.RestarFechaCalendario, data2, services)
                        rowNew("FechaFin") = data2.Fecha
                    Else
                        fila = dv.Find(row("idpadre"))
                        If fila >= 0 Then
                            Dim data2 As New CalendarioEmpresa.DatosOperFechaCalen
                            data2.Fecha = dv(fila)("FechaInicio")
                            data2.Plazo = QAFabricar
                            rowNew("FechaInicio") = ProcessServer.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf CalendarioEmpresa.RestarFechaCalendario, data2, services)
                            rowNew("FechaFin") = data2.Fecha
                        End If
                    End If
                    dtDefDT.Rows.Add(rowNew)
                Next
                ' AcceptChanges leaves every row Unchanged, so the table is returned as a read
                ' result rather than as pending inserts.
                dtDefDT.AcceptChanges()
                Return dtDefDT
            End If
        End If
    End Function

    <Serializable()> _
    Public Class DatosReabrirOrdenFab
        Public IDOrden As Integer
        Public QDudosa As Double
        Public IDCausa As String
        Public IDCuenta As String
        Public IDIncidencia As String
    End Class

    ''' <summary>
    ''' Reopens an order as Iniciada and moves QDudosa from good to doubtful on its last route line.
    ''' The doubtful units are then added to an existing doubtful-handling child line of that
    ''' operation, or to a new out-of-process operation.
    ''' </summary>
    <Task()> Public Shared Sub ReabrirOrdenFabricacion(ByVal data As DatosReabrirOrdenFab, ByVal services As ServiceProvider)
        Dim dto As DataTable = New OrdenFabricacion().SelOnPrimaryKey(data.IDOrden)

        If dto.Rows.Count > 0 Then
            ' A cause is required, and this check runs only when the order exists.
            If Len(data.IDCausa) = 0 Then ApplicationService.GenerateError("Para reabrir la orden de fabricación es necesario indicar una causa.")

            dto.Rows(0)("Estado") = enumofEstado.Iniciada

            ' Sorting by Secuencia DESC makes Rows(0) the operation with the highest sequence.
            Dim dtOrdenRutas As DataTable = New OrdenRuta().Filter(New NumberFilterItem("IDOrden", data.IDOrden), "Secuencia DESC")

            If dtOrdenRutas.Rows.Count > 0 Then

                Dim Dr As DataRow = dtOrdenRutas.Rows(0)
                ' QBuena is floored at 0, while QDudosa still grows by the full amount. For
                ' example, with QBuena 3 and QDudosa 5, the result is QBuena 0 and QDudosa + 5.
                Dr("QBuena") -= data.QDudosa
                If Dr("QBuena") < 0 Then Dr("QBuena") = 0
                Dr("QDudosa") += data.QDudosa

                ' -> Consulta del artículo finalizado.
                Dim f As New Filter
                f.Add(New NumberFilterItem("IDOrdenRutaPadre", Dr("IDOrdenRuta")))
                f.Add(New BooleanFilterItem("GestionDudosa", True))
                ' The filter is composed for DataTable.Select, so the search covers only the route
                ' rows already loaded for this order.
                Dim rows As DataRow() = dtOrdenRutas.Select(f.Compose(New AdoFilterComposer))

                If rows.Length > 0 Then
                    rows(0)("QFabricar") += data.QDudosa
                Else
                    ' -> Añadimos una nueva línea
                    Dim DrOperFuturas As DataRow
                    DrOperFuturas = ProcessServer.ExecuteTask(Of DataRow, DataRow)(AddressOf GeneralProduccion.NuevaOperacionFueraDeProceso, Dr, services)
                    If Not DrOperFuturas Is Nothing Then
                        DrOperFuturas("QFabricar") = data.QDudosa
                        DrOperFuturas("IDCausaRechazo") = data.IDCausa
                        If Len(data.IDCuenta) > 0 Then DrOperFuturas("IDCuenta") = data.IDCuenta
                        DrOperFuturas("IDIncidencia") = data.IDIncidencia
                        ' Rows.Add with ItemArray creates a new row in dtOrdenRutas from the
                        ' values of DrOperFuturas.
                        dtOrdenRutas.Rows.Add(DrOperFuturas.ItemArray)
                    End If
                End If

                ' The route lines are saved before the order. Both saves happen only when the
                ' order has route lines.
                Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dtOrdenRutas)
                Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dto)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns a one-row table whose QPendiente is the sum of QFabricar − QFabricada over the
    ''' orders matching the filter. Under SQL SUM rules, no matching rows gives a null value.
    ''' </summary>
    <Task()> Public Shared Function ObtenerCantidadPendiente(ByVal f As Filter, ByVal services As ServiceProvider) As DataTable
        Return AdminData.Execute("SELECT SUM(QFabricar - QFabricada) AS QPendiente FROM tbOrdenFabricacion WHERE " & _
                                    AdminData.ComposeFilter(f), ExecuteCommand.FillDataTable, False)
    End Function

    ''' <summary>
    ''' Gets the standard, last and actual per-unit costs, then adds the deviations of actual
    ''' against standard and against last. The deviations are computed only when an actual cost
    ''' exists, that is, when QFabricada is above 0.
    ''' </summary>
    <Task()> Public Shared Function AnalisisDeCostes(ByVal IDOrden As Integer, ByVal services As ServiceProvider) As Analisis
        Dim result As Analisis = ProcessServer.ExecuteTask(Of Integer, Analisis)(AddressOf CalcularCostesAnalisis, IDOrden, services)

        If Not result Is Nothing AndAlso Not result.Real Is Nothing Then
            Dim Dc As New DatosCalcDesvRealStd
            Dc.CosteStd = result.Std
            Dc.CosteReal = result.Real
            result.DesviacionRealStd = ProcessServer.ExecuteTask(Of DatosCalcDesvRealStd, CosteAnalisis)(AddressOf CalculoDesviacionRealStd, Dc, services)

            Dim DcU As New DatosCalcDesvRealUlt
            DcU.CosteUltimo = result.Ultimo
            DcU.CosteReal = result.Real
            result.DesviacionRealUltimo = ProcessServer.ExecuteTask(Of DatosCalcDesvRealUlt, CosteAnalisis)(AddressOf CalculoDesviacionRealUltimo, DcU, services)
        End If

        Return result
    End Function
    <Serializable()> _
    Public Class DatosCalcDesvRealStd
        Public CosteStd As CosteAnalisis
        Public CosteReal As CosteAnalisis
    End Class
    <Serializable()> _
    Public Class DatosCalcDesvRealUlt
        Public CosteUltimo As CosteAnalisis
        Public CosteReal As CosteAnalisis
    End Class
    ''' <summary>
    ''' Fills the standard (Std) and last (Ultimo) costs from vCTLCICosteRealAnalisis as they come.
    ''' Actual (Real) costs are divided by QFabricada. Each set also gets each part's share of its
    ''' total.
    ''' </summary>
    <Task()> Public Shared Function CalcularCostesAnalisis(ByVal IDOrden As Integer, ByVal services As ServiceProvider) As Analisis

        Dim Analisis As New Analisis
        Dim dt As DataTable = New DataEngine().Filter("vCTLCICosteRealAnalisis", New NumberFilterItem("IDOrden", IDOrden))

        If dt.Rows.Count > 0 Then
            Analisis.Std.CosteMat = Nz(dt.Rows(0)("CosteMatStdA"), 0)
            Analisis.Std.CosteOpe = Nz(dt.Rows(0)("CosteOpeStdA"), 0)
            Analisis.Std.CosteExt = Nz(dt.Rows(0)("CosteExtStdA"), 0)
            Analisis.Std.CosteVar = Nz(dt.Rows(0)("CosteVarStdA"), 0)
            Analisis.Std.CosteTotal = Analisis.Std.CosteMat + Analisis.Std.CosteOpe + Analisis.Std.CosteExt + Analisis.Std.CosteVar

            ' Shares are set only for a positive total. For example, Mat 30, Ope 10, Ext 0 and Var
            ' 10 give a total of 50 and shares of 60, 20, 0 and 20 percent.
            If Analisis.Std.CosteTotal > 0 Then
                Analisis.Std.PorcentajeMat = Analisis.Std.CosteMat / Analisis.Std.CosteTotal * 100
                Analisis.Std.PorcentajeOpe = Analisis.Std.CosteOpe / Analisis.Std.CosteTotal * 100
                Analisis.Std.PorcentajeExt = Analisis.Std.CosteExt / Analisis.Std.CosteTotal * 100
                Analisis.Std.PorcentajeVar = Analisis.Std.CosteVar / Analisis.Std.CosteTotal * 100
            End If

            Analisis.Ultimo.CosteMat = Nz(dt.Rows(0)("CosteMatUltA"), 0)
            Analisis.Ultimo.CosteOpe = Nz(dt.Rows(0)("CosteOpeUltA"), 0)
            Analisis.Ultimo.CosteExt = Nz(dt.Rows(0)("CosteExtUltA"), 0)
            Analisis.Ultimo.CosteVar = Nz(dt.Rows(0)("CosteVarUltA"), 0)
            Analisis.Ultimo.CosteTotal = Analisis.Ultimo.CosteMat + Analisis.Ultimo.CosteOpe + Analisis.Ultimo.CosteExt + Analisis.Ultimo.CosteVar

            If Analisis.Ultimo.CosteTotal > 0 Then
                Analisis.Ultimo.PorcentajeMat = Analisis.Ultimo.CosteMat / Analisis.Ultimo.CosteTotal * 100
                Analisis.Ultimo.PorcentajeOpe = Analisis.Ultimo.CosteOpe / Analisis.Ultimo.CosteTotal * 100
                Analisis.Ultimo.PorcentajeExt = Analisis.Ultimo.CosteExt / Analisis.Ultimo.CosteTotal * 100
                Analisis.Ultimo.PorcentajeVar = Analisis.Ultimo.CosteVar / Analisis.Ultimo.CosteTotal * 100
            End If

            ' With nothing fabricated there is no per-unit actual cost, so Real is set to Nothing,
            ' and AnalisisDeCostes then skips the deviations.
            If dt.Rows(0)("QFabricada") > 0 Then
                Analisis.Real.CosteMat = Nz(dt.Rows(0)("CosteMatA"), 0) / Nz(dt.Rows(0)("QFabricada"), 0)
                Analisis.Real.CosteOpe = Nz(dt.Rows(0)("CosteOpeA"), 0) / Nz(dt.Rows(0)("QFabricada"), 0)
                Analisis.Real.CosteExt = Nz(dt.Rows(0)("CosteExtA"), 0) / Nz(dt.Rows(0)("QFabricada"), 0)
                Analisis.Real.CosteVar = Nz(dt.Rows(0)("CosteVarA"), 0) / Nz(dt.Rows(0)("QFabricada"), 0)
                Analisis.Real.CosteTotal = Analisis.Real.CosteMat + Analisis.Real.CosteOpe + Analisis.Real.CosteExt + Analisis.Real.CosteVar

                If Analisis.Real.CosteTotal > 0 Then
                    Analisis.Real.PorcentajeMat = Analisis.Real.CosteMat / Analisis.Real.CosteTotal * 100
                    Analisis.Real.PorcentajeOpe = Analisis.Real.CosteOpe / Analisis.Real.CosteTotal * 100
                    Analisis.Real.PorcentajeExt = Analisis.Real.CosteExt / Analisis.Real.CosteTotal * 100
                    Analisis.Real.PorcentajeVar = Analisis.Real.CosteVar / Analisis.Real.CosteTotal * 100
                End If
            Else
                Analisis.Real = Nothing
            End If
        End If

        Return Analisis
    End Function

    ''' <summary>
    ''' The deviation of each part is standard minus actual, and its percentage is the negated
    ''' deviation over a base. Each percentage is set only when its base is non-zero.
    ''' </summary>
    <Task()> Public Shared Function CalculoDesviacionRealStd(ByVal data As DatosCalcDesvRealStd, ByVal services As ServiceProvider) As CosteAnalisis

        Dim CosteAnalisis As New CosteAnalisis
        CosteAnalisis.CosteMat = data.CosteStd.CosteMat - data.CosteReal.CosteMat
        CosteAnalisis.CosteOpe = data.CosteStd.CosteOpe - data.CosteReal.CosteOpe
        CosteAnalisis.CosteExt = data.CosteStd.CosteExt - data.CosteReal.CosteExt
        CosteAnalisis.CosteVar = data.CosteStd.CosteVar - data.CosteReal.CosteVar
        CosteAnalisis.CosteTotal = CosteAnalisis.CosteMat + CosteAnalisis.CosteOpe + CosteAnalisis.CosteExt + CosteAnalisis.CosteVar

        Dim ProdParameter As ParametroGeneral
        ProdParameter = services.GetService(Of ParametroGeneral)()

        ' The base is the standard cost unless the MargenBruto parameter is set, in which case it
        ' is the actual cost. For example, with standard 100 and actual 120, the deviation is −20,
        ' which gives +20% on the standard base or about 16.67% on the actual base.
        If Not ProdParameter.MargenBruto Then
            If data.CosteStd.CosteMat <> 0 Then CosteAnalisis.PorcentajeMat = (-CosteAnalisis.CosteMat / data.CosteStd.CosteMat) * 100
            If data.CosteStd.CosteOpe <> 0 Then CosteAnalisis.PorcentajeOpe = (-CosteAnalisis.CosteOpe / data.CosteStd.CosteOpe) * 100
            If data.CosteStd.CosteExt <> 0 Then CosteAnalisis.PorcentajeExt = (-CosteAnalisis.CosteExt / data.CosteStd.CosteExt) * 100
            If data.CosteStd.CosteVar <> 0 Then CosteAnalisis.PorcentajeVar = (-CosteAnalisis.CosteVar / data.CosteStd.CosteVar) * 100
            If data.CosteStd.CosteTotal <> 0 Then CosteAnalisis.PorcentajeTotal = (-CosteAnalisis.CosteTotal / data.CosteStd.CosteTotal) * 100
        Else
            If data.CosteReal.CosteMat <> 0 Then CosteAnalisis.PorcentajeMat = (-CosteAnalisis.CosteMat / data.CosteReal.CosteMat) * 100
            If data.CosteReal.CosteOpe <> 0 Then CosteAnalisis.PorcentajeOpe = (-CosteAnalisis.CosteOpe / data.CosteReal.CosteOpe) * 100
            If data.CosteReal.CosteExt <> 0 Then CosteAnalisis.PorcentajeExt = (-CosteAnalisis.CosteExt / data.CosteReal.CosteExt) * 100
            If data.CosteReal.CosteVar <> 0 Then CosteAnalisis.PorcentajeVar = (-CosteAnalisis.CosteVar / data.CosteReal.CosteVar) * 100
            If data.CosteReal.CosteTotal <> 0 Then CosteAnalisis.PorcentajeTotal = (-CosteAnalisis.CosteTotal / data.CosteReal.CosteTotal) * 100
        End If

        Return CosteAnalisis
    End Function

    ''' <summary>
    ''' Same calculation as CalculoDesviacionRealStd, with the last cost in place of the standard
    ''' cost, including the MargenBruto choice of base.
    ''' </summary>
    <Task()> Public Shared Function CalculoDesviacionRealUltimo(ByVal data As DatosCalcDesvRealUlt, ByVal services As ServiceProvider) As CosteAnalisis

        Dim CosteAnalisis As New CosteAnalisis

        CosteAnalisis.CosteMat = data.CosteUltimo.CosteMat - data.CosteReal.CosteMat
        CosteAnalisis.CosteOpe = data.CosteUltimo.CosteOpe - data.CosteReal.CosteOpe
        CosteAnalisis.CosteExt = data.CosteUltimo.CosteExt - data.CosteReal.CosteExt
        CosteAnalisis.CosteVar = data.CosteUltimo.CosteVar - data.CosteReal.CosteVar
        CosteAnalisis.CosteTotal = CosteAnalisis.CosteMat + CosteAnalisis.CosteOpe + CosteAnalisis.CosteExt + CosteAnalisis.CosteVar

        Dim ProdParameter As ParametroGeneral
        ProdParameter = services.GetService(Of ParametroGeneral)()

        If Not ProdParameter.MargenBruto Then
            If data.CosteUltimo.CosteMat <> 0 Then CosteAnalisis.PorcentajeMat = (-CosteAnalisis.CosteMat / data.CosteUltimo.CosteMat) * 100
            If data.CosteUltimo.CosteOpe <> 0 Then CosteAnalisis.PorcentajeOpe = (-CosteAnalisis.CosteOpe / data.CosteUltimo.CosteOpe) * 100
            If data.CosteUltimo.CosteExt <> 0 Then CosteAnalisis.PorcentajeExt = (-CosteAnalisis.CosteExt / data.CosteUltimo.CosteExt) * 100
            If data.CosteUltimo.CosteVar <> 0 Then CosteAnalisis.PorcentajeVar = (-CosteAnalisis.CosteVar / data.CosteUltimo.CosteVar) * 100
            If data.CosteUltimo.CosteTotal <> 0 Then CosteAnalisis.PorcentajeTotal = (-CosteAnalisis.CosteTotal / data.CosteUltimo.CosteTotal) * 100
        Else
            If data.CosteReal.CosteMat <> 0 Then CosteAnalisis.PorcentajeMat = (-CosteAnalisis.CosteMat / data.CosteReal.CosteMat) * 100
            If data.CosteReal.CosteOpe <> 0 Then CosteAnalisis.PorcentajeOpe = (-CosteAnalisis.CosteOpe / data.CosteReal.CosteOpe) * 100
            If data.CosteReal.CosteExt <> 0 Then CosteAnalisis.PorcentajeExt = (-CosteAnalisis.CosteExt / data.CosteReal.CosteExt) * 100
            If data.CosteReal.CosteVar <> 0 Then CosteAnalisis.PorcentajeVar = (-CosteAnalisis.CosteVar / data.CosteReal.CosteVar) * 100
            If data.CosteReal.CosteTotal <> 0 Then CosteAnalisis.PorcentajeTotal = (-CosteAnalisis.CosteTotal / data.CosteReal.CosteTotal) * 100
        End If

        Return CosteAnalisis
    End Function


    <Serializable()> _
     Public Class DatosCambioEstadoOF
        Public DtOrdenes As DataTable
        Public IDOrden As Integer
        Public Estado As Integer
    End Class

    ''' <summary>
    ''' The same data object is reused for every row, with only IDOrden changed before each call.
    ''' The result maps each IDOrden to the Boolean from CambiarEstadoOF.
    ''' </summary>
    <Task()> Public Shared Function CambiarEstadoOFDt(ByVal data As DatosCambioEstadoOF, ByVal services As ServiceProvider) As Hashtable
        Dim Hsh As New Hashtable
        For Each Row As DataRow In data.DtOrdenes.Rows
            data.IDOrden = Row("IDOrden")
            Hsh(Row("IDOrden")) = ProcessServer.ExecuteTask(Of DatosCambioEstadoOF, Boolean)(AddressOf CambiarEstadoOF, data, services)
        Next
        Return Hsh
    End Function

    <Task()> Public Shared Function CambiarEstadoOF(ByVal data As DatosCambioEstadoOF, ByVal services As ServiceProvider) As Boolean
        Dim dt As DataTable = New OrdenFabricacion().SelOnPrimaryKey(data.IDOrden)
        If dt.Rows.Count > 0 Then
            ' A Terminada order keeps its state and still returns True. False means only that the
            ' order was not found.
            If dt.Rows(0)("Estado") <> enumofEstado.Terminada Then
                dt.Rows(0)("Estado") = data.Estado
                UpdateTable(dt)
                Return True
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

End Class
