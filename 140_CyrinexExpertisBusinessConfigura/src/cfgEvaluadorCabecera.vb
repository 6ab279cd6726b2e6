Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.General.Contador
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.AccessLayer
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

#End Region

Partial Public Class cfgEvaluadorCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Declaraciones Privadas "

    Private Const cnEntidad As String = "tbcfgEvaluadorCabecera"

#End Region


#Region " Constructores "

    ''' <summary>Constructor por defecto que fija el valor de la propiedad Entity</summary>
    ''' <remarks> La propiedad Entity contiene
    ''' el ID de tabla sobre la que opera el Helper de negocio</remarks>
    Public Sub New()
        MyBase.new(cnEntidad)
    End Sub

#End Region

#Region " AddNew "
    ''' <summary>
    ''' Se añaden una serie de tareas para:
    ''' - RellenarValoresPorDefecto: Se rellenan los campos necesarios con sus valores por defecto.
    ''' </summary>
    ''' <param name="addNewProcess"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addNewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addNewProcess)
        addNewProcess.AddTask(Of System.Data.DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>Devuelve los valores por defecto de la tabla</summary>
    ''' <param name="data">DataRow con los datos de la tabla</param>
    ''' <param name="services">Lista de servicios accesibles por la tarea</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        ' The ID is assigned as soon as the row is created, before the counter sets
        ' NEvaluador.
        data("IDEvaluador") = AdminData.GetAutoNumeric
        Dim fDatosDefaultCounterValue As New Business.General.Contador.DatosDefaultCounterValue()
        fDatosDefaultCounterValue.row = data
        fDatosDefaultCounterValue.EntityName = New cfgEvaluadorCabecera().Entity
        fDatosDefaultCounterValue.FieldName = "NEvaluador"
        ProcessServer.ExecuteTask(Of Business.General.Contador.DatosDefaultCounterValue)(AddressOf Business.General.Contador.LoadDefaultCounterValue, fDatosDefaultCounterValue, services)
        ' New evaluators start as Pendiente and dated today, without a time part.
        data("Estado") = enumEstadoEvaluador.Pendiente
        data("FechaCreacion") = Date.Today()
    End Sub
#End Region

#Region " Validate "

    ''' <summary>
    ''' Se añadirán tareas para:
    '''     - ValidarArticuloConfigurable
    '''     - ValidarArticuloAConfigurar
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarArticuloConfigurable)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarArticuloAConfigurar)
    End Sub

    ''' <summary>
    ''' Comprobaciones a realizar antes de Actualizar los datos.
    ''' - Campos obligatorios.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks>
    ''' </remarks>
    <Task()> Public Shared Sub ValidarArticuloConfigurable(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only inserted or modified rows are checked; deleted rows pass untouched.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            ' Si estamos insertando o actualizando
            If Length(data("IDArticuloConfigurable")) = 0 Then _
                ApplicationService.GenerateError("Artículo Configurable es un dato obligatorio.")
        End If
    End Sub
    <Task()> Public Shared Sub ValidarArticuloAConfigurar(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            ' Si estamos insertando o actualizando
            If Length(data("IDArticuloAConfigurar")) = 0 Then _
                ApplicationService.GenerateError("Artículo a Configurar es un dato obligatorio.")
        End If
    End Sub
#End Region

#Region " Update "

    ''' <summary>
    ''' Se añadirán tareas para:
    '''     - AsignarClavePrimaria
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Comprobar que la clave primaria se rellena correctamente.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks>
    ''' </remarks>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Si la estamos creando...
        If data.RowState = DataRowState.Added Then
            ' Comprobar si es nula la id:
            If Length(data("IDEvaluador")) = 0 Then
                data("IDEvaluador") = AdminData.GetAutoNumeric()
            End If
            ' When a counter is given, the number is drawn at save time and replaces any
            ' NEvaluador already on the row.
            If Length(data("IDContador")) > 0 Then
                data("NEvaluador") = ProcessServer.ExecuteTask(Of String, String)(AddressOf CounterValueID, data("IDContador"), services)
            End If
        End If

    End Sub
#End Region

#Region " BusinessReglas "
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim mBusinessRules As New Cyrinex.Expertis.Engine.BE.BusinessRules

        mBusinessRules.Add("IDArticuloConfigurable", AddressOf CambioIDArticuloConfigurable)

        Return mBusinessRules
    End Function

    <Task()> Public Shared Sub CambioIDArticuloConfigurable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The new value is written first so the reads below see it.
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("IDArticuloConfigurable")) > 0 Then
            Dim dr As DataRow = New Negocio.Articulo().GetItemRow(data.Current("IDArticuloConfigurable"))
            'Obtendremos la identificacion del artículo a configurar que no se rellena, y otros conceptos dependientes
            ' de esta identificación.
            If Length(dr("IDArticuloConfigurado")) = 0 OrElse Length(dr("ContRadical")) = 0 Then _
                ApplicationService.GenerateError("Debe indicar el Artículo Configurado y el Radical del Artículo Configurable |.", data.Current("IDArticuloConfigurable"))
            data.Current("IDArticuloConfigurado") = dr("IDArticuloConfigurado")
            data.Current("ContRadical") = dr("ContRadical")
            ' For example, configured item "A1" with radical "07" gives "A1_07".
            data.Current("IDArticuloAConfigurar") = data.Current("IDArticuloConfigurado") & "_" & data.Current("ContRadical")
            ' Structure and route are the main ones of the configurable item.
            data.Current("IDEstructura") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Negocio.ArticuloEstructura.EstructuraPpal, data.Current("IDArticuloConfigurable"), services)
            data.Current("IDRuta") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Negocio.ArticuloRuta.RutaPpal, data.Current("IDArticuloConfigurable"), services)
        Else
            ' Clearing the configurable item also clears everything derived from it, so no
            ' stale structure or route remains.
            data.Current("IDArticuloConfigurado") = DBNull.Value
            data.Current("ContRadical") = DBNull.Value
            data.Current("IDArticuloAConfigurar") = DBNull.Value
            data.Current("IDEstructura") = DBNull.Value
            data.Current("IDRuta") = DBNull.Value
        End If
    End Sub
#End Region

#Region " Evaluar "

    ''' <summary>Dada toda la información sobre la Evaluación (Características,acciones y condiciones),
    '''  evalua el articulo configurable.</summary>
    ''' <param name="data">Datos de la Entidad</param>
    ''' <param name="services">Lista de servicios accesibles por la tarea</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function Evaluar(ByVal data As DataEvaluacion, ByVal services As ServiceProvider) As InfoResultEvaluador
        Dim idEvaluador As String = String.Empty
        Dim idEstructura As String = String.Empty
        Dim idRuta As String = String.Empty

        Dim objEvaluadorCabecera As New cfgEvaluadorCabecera

        '1.- Cargamos la información almacenada en el evaluador y bloqueamos la posibilidad de evaluar.
        Dim dtCabeceraEvaluador As DataTable = objEvaluadorCabecera.SelOnPrimaryKey(data.IDEvaluador)
        ' A missing header raises no error. idEstructura then stays empty, so loading the
        ' structure stops at "Debe indicar una estructura".
        If dtCabeceraEvaluador.Rows.Count > 0 Then
            'Si el Evaluador está generado no se podrá evaluar.
            If dtCabeceraEvaluador.Rows(0)("Estado") = enumEstadoEvaluador.Generado Then
                ApplicationService.GenerateError("No se puede Evaluar un Artículo ya generado. Debe crear una nueva evaluación.")
            Else
                ' Despite its name, idEvaluador holds the header's IDArticuloConfigurable. The
                ' later code uses it as an item ID: for the root price and as the IDArticulo
                ' filter on the final structure.
                idEvaluador = dtCabeceraEvaluador.Rows(0)("IDArticuloConfigurable")
                idEstructura = dtCabeceraEvaluador.Rows(0)("IDEstructura") & String.Empty
                idRuta = dtCabeceraEvaluador.Rows(0)("IDRuta") & String.Empty
            End If
        End If

        Dim result As New InfoResultEvaluador()
        result.EvaluacionCorrecta = True
        result.IDEvaluador = data.IDEvaluador

        '2.- Selecionamos los valores de las características, condiciones y acciones actuales.
        Dim fEvaluacion As New Filter
        ' IDEvaluador is filtered as a number; the same filter selects characteristics,
        ' conditions and actions.
        fEvaluacion.Add(New NumberFilterItem("IDEvaluador", data.IDEvaluador))
        Dim dtCaracteristicas As DataTable = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerCaracteristicasEvaluacion, fEvaluacion, services)
        Dim dtCondiciones As DataTable = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerCondicionesEvaluacion, fEvaluacion, services)
        Dim dtAcciones As DataTable = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerAccionesEvaluacion, fEvaluacion, services)

        '3.- Toda la información la tenemos, pues hay que realizar la evaluación del artículo con los datos cargados en las 3 tablas.
        Dim dataEval As New DataEvaluarArticuloConfigurable(data.IDEvaluador, dtCaracteristicas, dtCondiciones, dtAcciones)
        ' This replaces the whole result object, so the values set just above are discarded.
        ' EvaluarArticuloConfigurable sets EvaluacionCorrecta and IDEvaluador itself.
        result = ProcessServer.ExecuteTask(Of DataEvaluarArticuloConfigurable, InfoResultEvaluador)(AddressOf EvaluarArticuloConfigurable, dataEval, services)

        Dim dtEvaluacion As DataTable = result.Evaluacion

        '4.- Se carga la estructura del artículo evaluado.
        If result.EvaluacionCorrecta Then
            Dim precio As Double = 0
            Dim precioBase As Double = 0
            Dim dCartera As Business.General.MonedaInfo
            If data.CargarEstructura Then
                ' Si nos llegó una estructura
                If Length(idEstructura) > 0 Then
                    Dim dEstructuraRuta As New DataEstructuraRuta(data.IDEvaluador, idEvaluador, dtCaracteristicas, dtCondiciones, Nothing, dtEvaluacion, idEstructura, idRuta, 0)

                    ProcessServer.ExecuteTask(Of DataEstructuraRuta)(AddressOf CrearEstructuraRuta, dEstructuraRuta, services)

                    ' If CrearEstructuraRuta leaves no final structure, the result carries no
                    ' structure, route or price.
                    If Not dEstructuraRuta.dtEstructuraFinal Is Nothing Then
                        Dim dCalcularPrecioArticuloConfigurable As New DataCalcularPrecioArticuloConfigurable(idEvaluador, dtCaracteristicas, dEstructuraRuta.dtEstructuraFinal, dEstructuraRuta.dtRutaFinal)
                        precio = ProcessServer.ExecuteTask(Of DataCalcularPrecioArticuloConfigurable, Double)(AddressOf CalcularPrecioArticuloConfigurable, dCalcularPrecioArticuloConfigurable, services)
                        ' PrecioBase keeps the configurable item's own price before any
                        ' component lines are added.
                        precioBase = precio
                        ' Actualizar el precio del precio configurable de los componentes
                        Dim cache As Business.General.MonedaCache = services.GetService(Of Business.General.MonedaCache)
                        ' Rounding uses the decimals of the currency from MonedaCache.MonedaA.
                        dCartera = cache.MonedaA

                        Dim f As New Filter
                        f.Add(New StringFilterItem("IDArticulo", idEvaluador))
                        f.Add(New BooleanFilterItem("Configurable", True))
                        Dim fc As String = f.Compose(New AdoFilterComposer)
                        ' Only rows of the final structure whose IDArticulo is the
                        ' configurable item and that are flagged Configurable are repriced.
                        ' Edits through the view write into dtEstructuraFinal, which is then
                        ' copied into the result.
                        Dim dv As New DataView(dEstructuraRuta.dtEstructuraFinal, fc, Nothing, DataViewRowState.CurrentRows)
                        For Each dr As DataRowView In dv
                            ' Calcular Precio configurable
                            dCalcularPrecioArticuloConfigurable = New DataCalcularPrecioArticuloConfigurable(dr.Row("IDComponente"), dtCaracteristicas, dEstructuraRuta.dtEstructuraFinal, dEstructuraRuta.dtRutaFinal)
                            dr.Row("Precio") = ProcessServer.ExecuteTask(Of DataCalcularPrecioArticuloConfigurable, Double)(AddressOf CalcularPrecioArticuloConfigurable, dCalcularPrecioArticuloConfigurable, services)
                            ' Precio changes from a unit price to a line total: unit price
                            ' times Cantidad, rounded to the currency's NDecimalesPrecio. For
                            ' example, 2.5 with Cantidad 4 gives 10, and a null Cantidad gives
                            ' 0.
                            dr.Row("Precio") = xRound(dr.Row("Precio") * CDbl(Nz(dr.Row("Cantidad"), 0)), dCartera.NDecimalesPrecio)
                            precio += dr.Row("Precio")
                        Next

                        If Not dEstructuraRuta.dtEstructuraFinal Is Nothing Then
                            ' Copies are returned so the result does not share tables with
                            ' dEstructuraRuta.
                            result.EstructuraFinal = dEstructuraRuta.dtEstructuraFinal.Copy
                        End If
                        If Not dEstructuraRuta.dtRutaFinal Is Nothing Then
                            result.RutaFinal = dEstructuraRuta.dtRutaFinal.Copy
                        End If

                        result.Precio = precio
                        result.PrecioBase = precioBase
                    End If
                Else
                    ApplicationService.GenerateError("Debe indicar una estructura.")
                End If
            Else
                ' Without structure loading, Precio and PrecioBase are left unset.
                result.EstructuraFinal = Nothing
                result.RutaFinal = Nothing
            End If
        Else
            result.Precio = 0
            ApplicationService.GenerateError(result.MensajeError)
        End If
        'Hay que asegurarse de guardar los datos. Si los datos de las características o de las condiciones cambian, los cambios se perderían
        'si no actualizamos los datos de las tablas.
        'Las tablas han cambiado su contenido tras la Evaluación. Por tanto hay que refrescar los datos.
        UpdateTable(dtCaracteristicas)
        UpdateTable(dtCondiciones)
        result.CaracteristicasEvaluadas = dtCaracteristicas
        result.Evaluacion = dtEvaluacion

        ' The header is marked Evaluado only when it exists; UpdateTable still runs on an
        ' empty table.
        If Not dtCabeceraEvaluador Is Nothing AndAlso dtCabeceraEvaluador.Rows.Count > 0 Then
            dtCabeceraEvaluador.Rows(0)("Estado") = enumEstadoEvaluador.Evaluado
        End If
        UpdateTable(dtCabeceraEvaluador)

        Return result

    End Function

#Region " Usadas por las evaluación"

    ''' <summary>Selecciona información de las caracteristicas de una evaluación.</summary>
    ''' <param name="fEvaluacion">Filtro de selección</param>
    <Task()> Public Shared Function ObtenerCaracteristicasEvaluacion(ByVal fEvaluacion As Filter, ByVal services As ServiceProvider) As DataTable

        ' Evaluation and ValorDependienteDeCaracteristicaPadre read Modificar,
        ' TipoCaracteristica, Visible and CaracteristicaPadreInversa, so they must stay in
        ' this list.
        Dim strCampos As String = "IDEvaluadorCaracteristica, IDEvaluador, IDCaracteristica, DescCaracteristica, " _
                             & "TipoCaracteristica, TipoValor, IDUdMedida, TipoDato, IDCaracteristicaPadre, " _
                             & "ValorMin, ValorMax, IDFormula, Valor, Modificar, Quitar, Obligatoria, NivelTOTAL, IDComponente, " _
                             & "IDComponentePadre, Formula, OrdenAplicacion, OrdenCaracteristica, Nivel, Visible, SignificativaArticulo,CaracteristicaPadreInversa"

        Dim dt As DataTable = AdminData.GetData("frmMntoEvaluadorCaracteristicas", fEvaluacion, strCampos)
        ' The data is read from the maintenance view and renamed to the evaluator entity name
        ' that the table carries when it is passed to UpdateTable.
        dt.TableName = "CfgEvaluadorCaracteristica"

        'Las características que no vayan a modificar su valor no se deben cargar.
        Dim dr As DataRow
        ' Values of expert characteristics not marked as modifiable are cleared before
        ' evaluation. The rows themselves stay loaded.
        For Each dr In dt.Select("TipoCaracteristica=" & enumTipoCaracteristica.Experto & " AND Modificar = 0")
            dr("Valor") = DBNull.Value
        Next
        Return dt
    End Function

    ''' <summary>Selecciona información de las condiciones de una evaluación.</summary>
    ''' <param name="fEvaluacion">Filtro de selección</param>
    ''' <param name="services">Lista de servicios accesibles por la tarea</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function ObtenerCondicionesEvaluacion(ByVal fEvaluacion As Filter, ByVal services As ServiceProvider) As DataTable

        Dim strCampos As String = "IDEvaluadorCondicion, IDEvaluador, IDArticuloConfigurable, IDComponente, Nivel, NivelTotal, Tipo, IDCaracteristica, " _
                             & "Valor, Quitar, IDOperacion, DescOperacion, Formula, IDEstrComp, Configurable, IDArticulo"

        Dim dt As DataTable = AdminData.GetData("frmMntoEvaluadorCondiciones", fEvaluacion, strCampos)
        dt.TableName = "CfgEvaluadorCondicion"

        'Las condiciones no cargamos ningún Valor.
        Dim dr As DataRow
        ' Every condition starts the evaluation with no value.
        For Each dr In dt.Select()
            dr("Valor") = DBNull.Value
        Next
        Return dt
    End Function

    ''' <summary>Selecciona información de las acciones de una evaluación.</summary>
    ''' <param name="fEvaluacion">Filtro de selección</param>
    ''' <param name="services">Lista de servicios accesibles por la tarea</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function ObtenerAccionesEvaluacion(ByVal fEvaluacion As Filter, ByVal services As ServiceProvider) As DataTable

        Dim strCampos As String = "IDEvaluadorAccion, IDEvaluador, IDArticuloConfigurable, IDComponente, Tipo," _
                                & " FormulaCondicion, Valor, Nivel, NivelTotal, IDCaracteristica, IDEstructuraAccion, IDRutaAccion," _
                                & " Quitar, IDRutaOp, IdOperacion, DescOperacion, Configurable, Formula, TipoAccion, TipoValor, IDEstrComp, IDArticulo"

        Dim dt As DataTable = AdminData.GetData("frmMntoEvaluadorAcciones", fEvaluacion, strCampos)
        dt.TableName = "CfgEvaluadorAccion"
        Return dt
    End Function

    ''' <summary>Evalúa el artículo configurable con las características, condiciones y acciones indicadas.</summary>
    ''' <param name="data">Datos de la Entidad</param>
    ''' <param name="services">Lista de servicios accesibles por la tarea</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function EvaluarArticuloConfigurable(ByVal data As DataEvaluarArticuloConfigurable, ByVal services As ServiceProvider) As InfoResultEvaluador
        Dim requestEvaluacion As New EvaluacionInfoRequest(data.dtCaracteristicas, data.dtCondiciones, data.dtAcciones)
        Dim resultEvaluacion As EvaluacionInfoResult = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, EvaluacionInfoResult)(AddressOf Evaluacion.Evaluar, requestEvaluacion, services)
        Dim dtEvaluacion As DataTable = resultEvaluacion.DatosEvaluacion

        'Se recargan las tablas con los datos evaluados.
        If Not resultEvaluacion.Caracteristicas Is Nothing Then
            ' The rows are cleared and re-imported instead of the table being replaced, so the
            ' DataTable instance the caller holds ends up with the evaluated rows. ImportRow
            ' keeps each source row's RowState, so what UpdateTable later writes depends on
            ' the states Evaluacion.Evaluar returns.
            data.dtCaracteristicas.Rows.Clear()
            For Each drCaracteristica As DataRow In resultEvaluacion.Caracteristicas.Rows
                data.dtCaracteristicas.ImportRow(drCaracteristica)
            Next
        End If

        If Not resultEvaluacion.Condiciones Is Nothing Then
            data.dtCondiciones.Rows.Clear()
            For Each drCondicion As DataRow In resultEvaluacion.Condiciones.Rows
                data.dtCondiciones.ImportRow(drCondicion)
            Next
        End If

        If Not resultEvaluacion.Acciones Is Nothing Then
            data.dtAcciones.Rows.Clear()
            For Each drAccion As DataRow In resultEvaluacion.Acciones.Rows
                data.dtAcciones.ImportRow(drAccion)
            Next
        End If

        Dim result As New InfoResultEvaluador()
        result.EvaluacionCorrecta = resultEvaluacion.Correcto
        If Not result.EvaluacionCorrecta Then
            ' MensajeError is filled only when evaluation failed; Evaluar raises it with
            ' Precio set to 0.
            result.MensajeError = resultEvaluacion.MensajeError
        End If
        result.IDEvaluador = data.IDEvaluador
        result.Evaluacion = dtEvaluacion
        result.CaracteristicasEvaluadas = data.dtCaracteristicas
        result.CondicionesEvaluadas = data.dtCondiciones
        Return result
    End Function

    ''' <summary>Se creará un DataTable de resultados vacio</summary>
    ''' <param name="data">Datos de la Entidad</param>
    ''' <param name="services">Lista de servicios accesibles por la tarea</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function CrearDataTableEvaluacion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable

        ' The argument is ignored; every call returns a new empty table with these six
        ' columns.
        Dim dtEval As New DataTable
        With dtEval.Columns
            .Add("Orden", GetType(Int32))
            .Add("IDComponente", GetType(String))
            .Add("IDCaracteristica", GetType(String))
            .Add("IDFormula", GetType(String)) 'Se refiere a la fórmula que se ha aplicado.
            .Add("Valor", GetType(Object))
            .Add("Tipo", GetType(Int32))
        End With

        Return dtEval
    End Function

    ''' <summary>Obtiene el valor de una característica relacionada con una condición cuya característica origen es la padre de la característica
    ''' tratada en la acción. Se usará la evaluación que se haya obtenido para la primera</summary>
    ''' <param name="data">Datos de la Entidad</param>
    ''' <param name="services">Lista de servicios accesibles por la tarea</param>
    ''' <remarks></remarks>
    <Task()> Public Shared Function ValorDependienteDeCaracteristicaPadre(ByVal data As DataValorDependienteDeCaracteristicaPadre, ByVal services As ServiceProvider)

        ' The cache is only consulted for logical characteristics, to check whether a "FALSE"
        ' value is defined for this characteristic.
        Dim cache As Business.General.EntityInfoCache(Of CaracteristicaValorInfo) = services.GetService(Of Business.General.EntityInfoCache(Of CaracteristicaValorInfo))

        Dim caracteristicasEvaluadas As DataView
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCaracteristica", data.IDCaracteristicaPadre))
        Dim fc As String = f.Compose(New AdoFilterComposer)
        caracteristicasEvaluadas = New DataView(data.dtCaracteristicas, fc, Nothing, DataViewRowState.CurrentRows)

        ' The function has no declared type and returns Nothing when no parent row exists. It
        ' also returns Nothing when the parent is visible, has a value, is active and is not
        ' inverse, so callers must handle Nothing.
        If caracteristicasEvaluadas IsNot Nothing AndAlso caracteristicasEvaluadas.Count > 0 Then

            ' CBool runs on the parent's Valor, so a non-empty value that cannot convert to
            ' Boolean raises an InvalidCastException. A parent that is inactive or has an
            ' inverse relation yields a value that satisfies the condition.
            If Length(caracteristicasEvaluadas(0).Row("Valor")) > 0 _
                AndAlso (Not CBool(caracteristicasEvaluadas(0).Row("Valor")) OrElse data.CaracteristicaPadreInversa) Then
                'Si la característica padre no está activa o tiene relación inversa
                'devolvemos un valor con el que la condición queda satisfecha.
                If data.TipoDato = enumTipoDato.NumericType Then
                    Return 0
                Else
                    Dim strCertero As String = "#"
                    If data.TipoValor = enumTipoValor.SolLogic Then
                        ' "FALSE" is returned only when the characteristic defines that value
                        ' with both IDs filled; otherwise the "#" fallback stands.
                        Dim cacheValor As CaracteristicaValorInfo = cache.GetEntity(data.IDCaracteristica, "FALSE")
                        If cacheValor IsNot Nothing AndAlso Length(cacheValor.IDCaracteristica) > 0 _
                                                      AndAlso Length(cacheValor.IDValor) > 0 Then
                            strCertero = "FALSE"
                        End If
                    End If
                    Return strCertero
                End If
                'Si no tiene valor y la característica es visible, se dará un error.
            ElseIf Length(caracteristicasEvaluadas(0).Row("Valor")) = 0 _
                AndAlso CBool(Nz(caracteristicasEvaluadas(0).Row("Visible"), False)) Then
                ApplicationService.GenerateError("No se ha indicado el valor para la característica |.", Quoted(caracteristicasEvaluadas(0).Row("IDCaracteristica")))
            ElseIf Not Nz(caracteristicasEvaluadas(0).Row("Visible"), False) Then

                'si no es visible, damos por satisfecha la validación para evitar el error por no tener valor.
                If data.TipoDato = enumTipoDato.NumericType Then
                    Return 0
                Else
                    Dim strCertero As String = "#"
                    If data.TipoValor = enumTipoValor.SolLogic Then
                        Dim cacheValor As CaracteristicaValorInfo = cache.GetEntity(data.IDCaracteristica, "FALSE")
                        If cacheValor IsNot Nothing AndAlso Length(cacheValor.IDCaracteristica) > 0 _
                                     AndAlso Length(cacheValor.IDValor) > 0 Then
                            strCertero = "FALSE"
                        End If
                    End If
                    Return strCertero
                End If
            End If

        End If
    End Function
#End Region

#End Region

End Class
