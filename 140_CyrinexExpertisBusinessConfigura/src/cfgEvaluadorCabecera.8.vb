' Builds configured articles for the evaluator: it moves result tables from one result holder to
' another, creates a final article from a configurable one, looks for an already configured
' article whose requested characteristics match, and duplicates an evaluator with its child rows.
' CrearArticulo and RecuperarArticuloConfigurado share the infoResult tables, so articles and
' characteristics created in memory earlier in a run are seen by later lookups before they are
' saved. A new article ID is the configurable article's IDArticuloConfigurado, then "_", then its
' ContRadical counter, which CrearArticulo raises by one on each call. Option Compare Text makes
' Visual Basic string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General


Partial Public Class cfgEvaluadorCabecera
    Inherits BusinessHelper

    ''' <summary>
    ''' Appends the rows of each of nine result tables in data.origen to the matching table of
    ''' data.destino. A source table that is Nothing or empty is skipped. A destination table that
    ''' is missing is created with Clone, which copies the schema but no rows, so the ImportRow
    ''' calls below supply all of its content. Existing destination rows are kept and rows are not
    ''' de-duplicated, so repeated calls append the same rows again. ImportRow keeps each row's
    ''' values and its RowState.
    ''' </summary>
    <Task()> Public Shared Sub TraspasoInformacion(ByVal data As DataTraspasoInformacion, ByVal services As ServiceProvider)
        If Not data.origen.ArticuloConfigurable Is Nothing AndAlso data.origen.ArticuloConfigurable.Rows.Count > 0 Then
            If data.destino.ArticuloConfigurable Is Nothing Then
                data.destino.ArticuloConfigurable = data.origen.ArticuloConfigurable.Clone
            End If
            For Each dr As DataRow In data.origen.ArticuloConfigurable.Rows
                data.destino.ArticuloConfigurable.ImportRow(dr)
            Next
        End If
        If Not data.origen.ArticuloFinal Is Nothing AndAlso data.origen.ArticuloFinal.Rows.Count > 0 Then
            If data.destino.ArticuloFinal Is Nothing Then
                data.destino.ArticuloFinal = data.origen.ArticuloFinal.Clone
            End If
            For Each dr As DataRow In data.origen.ArticuloFinal.Rows
                data.destino.ArticuloFinal.ImportRow(dr)
            Next
        End If
        If Not data.origen.AlmacenFinal Is Nothing AndAlso data.origen.AlmacenFinal.Rows.Count > 0 Then
            If data.destino.AlmacenFinal Is Nothing Then
                data.destino.AlmacenFinal = data.origen.AlmacenFinal.Clone
            End If
            For Each dr As DataRow In data.origen.AlmacenFinal.Rows
                data.destino.AlmacenFinal.ImportRow(dr)
            Next
        End If
        If Not data.origen.ArticuloEstructuraFinal Is Nothing AndAlso data.origen.ArticuloEstructuraFinal.Rows.Count > 0 Then
            If data.destino.ArticuloEstructuraFinal Is Nothing Then
                data.destino.ArticuloEstructuraFinal = data.origen.ArticuloEstructuraFinal.Clone
            End If
            For Each dr As DataRow In data.origen.ArticuloEstructuraFinal.Rows
                data.destino.ArticuloEstructuraFinal.ImportRow(dr)
            Next
        End If
        If Not data.origen.EstructuraFinal Is Nothing AndAlso data.origen.EstructuraFinal.Rows.Count > 0 Then
            If data.destino.EstructuraFinal Is Nothing Then
                data.destino.EstructuraFinal = data.origen.EstructuraFinal.Clone
            End If
            For Each dr As DataRow In data.origen.EstructuraFinal.Rows
                data.destino.EstructuraFinal.ImportRow(dr)
            Next
        End If
        If Not data.origen.ArticuloRutaFinal Is Nothing AndAlso data.origen.ArticuloRutaFinal.Rows.Count > 0 Then
            If data.destino.ArticuloRutaFinal Is Nothing Then
                data.destino.ArticuloRutaFinal = data.origen.ArticuloRutaFinal.Clone
            End If
            For Each dr As DataRow In data.origen.ArticuloRutaFinal.Rows
                data.destino.ArticuloRutaFinal.ImportRow(dr)
            Next
        End If
        If Not data.origen.RutaFinal Is Nothing AndAlso data.origen.RutaFinal.Rows.Count > 0 Then
            If data.destino.RutaFinal Is Nothing Then
                data.destino.RutaFinal = data.origen.RutaFinal.Clone
            End If
            For Each dr As DataRow In data.origen.RutaFinal.Rows
                data.destino.RutaFinal.ImportRow(dr)
            Next
        End If
        If Not data.origen.CaracteristicaFinal Is Nothing AndAlso data.origen.CaracteristicaFinal.Rows.Count > 0 Then
            If data.destino.CaracteristicaFinal Is Nothing Then
                data.destino.CaracteristicaFinal = data.origen.CaracteristicaFinal.Clone
            End If
            For Each dr As DataRow In data.origen.CaracteristicaFinal.Rows
                data.destino.CaracteristicaFinal.ImportRow(dr)
            Next
        End If
        If Not data.origen.TarifaArticulo Is Nothing AndAlso data.origen.TarifaArticulo.Rows.Count > 0 Then
            If data.destino.TarifaArticulo Is Nothing Then
                data.destino.TarifaArticulo = data.origen.TarifaArticulo.Clone
            End If
            For Each dr As DataRow In data.origen.TarifaArticulo.Rows
                data.destino.TarifaArticulo.ImportRow(dr)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Creates one final article from the configurable article data.IDArticuloConfigurable and adds
    ''' it to data.infoResult, together with its warehouses, characteristics, structures and routes.
    ''' The source row is read first from the in-memory ArticuloConfigurable table, so repeated
    ''' calls in one run keep counting up, and from the database only when it is not there. The new
    ''' ID uses ContRadical before the increment: with IDArticuloConfigurado "MESA" and ContRadical
    ''' 7 the article becomes "MESA_7" and the kept counter becomes 8.
    ''' </summary>
    <Task()> Public Shared Sub CrearArticulo(ByVal data As DataCrearArticulo, ByVal services As ServiceProvider)
        Dim blnExiste As Boolean
        Dim drArticulo, drNuevo As DataRow
        Dim dtAlmacenes, dtArticulo, dtEstructuras, dtRutas As DataTable
        Dim f As Filter
        Dim ClsArt As New Articulo
        f = New Filter
        ' The same two conditions serve as an ADO filter string on the in-memory table and as the
        ' database filter in ClsArt.Filter.
        f.Add(New StringFilterItem("IDArticulo", data.IDArticuloConfigurable))
        f.Add(New BooleanFilterItem("Configurable", True))
        If Not data.infoResult.ArticuloConfigurable Is Nothing AndAlso data.infoResult.ArticuloConfigurable.Rows.Count > 0 Then
            Dim strWhere As String = f.Compose(New AdoFilterComposer)
            Dim dv As New DataView(data.infoResult.ArticuloConfigurable, strWhere, Nothing, DataViewRowState.CurrentRows)
            If Not dv Is Nothing AndAlso dv.Count > 0 Then
                ' drArticulo is a detached copy made before ContRadical is raised on the cached
                ' row, so it carries the counter value for this article while the cache holds the
                ' next one.
                drArticulo = data.infoResult.ArticuloConfigurable.NewRow
                drArticulo.ItemArray = dv(0).Row.ItemArray
                dv(0).Row("ContRadical") += 1
                blnExiste = True
            End If
        End If
        ' blnExiste stays False in this branch even when the database returns the row, and that is
        ' what imports drArticulo into the in-memory table again after the new article is built.
        If Not blnExiste Then
            dtArticulo = ClsArt.Filter(f)
            If Not dtArticulo Is Nothing AndAlso dtArticulo.Rows.Count > 0 Then
                If data.infoResult.ArticuloConfigurable Is Nothing Then
                    data.infoResult.ArticuloConfigurable = dtArticulo.Clone
                End If
                ' As in the cached branch, drArticulo copies the values before the increment; the
                ' incremented row is then imported into the in-memory table so the next call finds
                ' it there. Here ContRadical changes only in the loaded DataTable.
                drArticulo = data.infoResult.ArticuloConfigurable.NewRow
                drArticulo.ItemArray = dtArticulo.Rows(0).ItemArray
                dtArticulo.Rows(0)("ContRadical") += 1
                data.infoResult.ArticuloConfigurable.ImportRow(dtArticulo.Rows(0))
            End If
        End If
        ' ArticuloFinal is created from the article schema on first use and then shared by every
        ' later call that adds to it.
        If data.infoResult.ArticuloFinal Is Nothing Then
            data.infoResult.ArticuloFinal = ClsArt.AddNew
        End If
        ' Precondition: one of the branches above must have set drArticulo; if neither the
        ' in-memory table nor the database holds the configurable article, drArticulo, and
        ' possibly ArticuloConfigurable, are Nothing and these lines throw.
        drNuevo = data.infoResult.ArticuloConfigurable.NewRow
        drNuevo.ItemArray = drArticulo.ItemArray
        drNuevo("IDArticulo") = drArticulo("IDArticuloConfigurado") & "_" & drArticulo("ContRadical")
        data.infoResult.IDArticuloConfigurado = CStr(drNuevo("IDArticulo"))
        drNuevo("Configurable") = False
        ' Today is the current date with a zero time part; RecuperarArticuloConfigurado orders
        ' candidates by FechaAlta, so articles created on the same day sort as equal.
        drNuevo("FechaAlta") = Today
        ' Rows.Add with an ItemArray fills columns by position, so ArticuloFinal from
        ' ClsArt.AddNew must have the same column order as ArticuloConfigurable.
        data.infoResult.ArticuloFinal.Rows.Add(drNuevo.ItemArray)
        If Not blnExiste Then
            If data.infoResult.ArticuloConfigurable Is Nothing Then
                data.infoResult.ArticuloConfigurable = dtArticulo.Clone
            End If
            data.infoResult.ArticuloConfigurable.ImportRow(drArticulo)
            blnExiste = True
        End If

        ' One DatosArtCopia is shared by the three copy tasks below; each task reads IDArticulo
        ' and IDArticuloNew and leaves its result in its own field: dtAlmacenesNew,
        ' dtEstructurasNew or dtArticuloRutaNew.
        Dim datCopia As New Articulo.DatosArtCopia
        datCopia.IDArticulo = data.IDArticuloConfigurable
        datCopia.IDArticuloNew = data.infoResult.IDArticuloConfigurado
        ProcessServer.ExecuteTask(Of Articulo.DatosArtCopia)(AddressOf Articulo.CopiarAlmacenes, datCopia, services)
        dtAlmacenes = datCopia.dtAlmacenesNew
        If Not dtAlmacenes Is Nothing AndAlso dtAlmacenes.Rows.Count > 0 Then
            If data.infoResult.AlmacenFinal Is Nothing Then
                data.infoResult.AlmacenFinal = dtAlmacenes.Clone
            End If
            For Each drAlmacen As DataRow In dtAlmacenes.Rows
                data.infoResult.AlmacenFinal.ImportRow(drAlmacen)
            Next
        End If

        ' Only request characteristics of this configurable component that pass the null condition
        ' on Valor are copied. Each becomes a CaracteristicaFinal row keyed to the new article ID,
        ' and RecuperarArticuloConfigurado falls back to these rows for articles not yet in the
        ' database.
        If Not data.infoRequest.CaracteristicasArticulo Is Nothing Then
            Dim fCaract As New Filter
            fCaract.Add(New StringFilterItem("IDComponente", data.IDArticuloConfigurable))
            fCaract.Add(New IsNullFilterItem("Valor", False))
            Dim strWhereCaract As String = fCaract.Compose(New AdoFilterComposer)
            Dim dvCaract As New DataView(data.infoRequest.CaracteristicasArticulo, strWhereCaract, Nothing, DataViewRowState.CurrentRows)
            For Each drv As DataRowView In dvCaract
                If data.infoResult.CaracteristicaFinal Is Nothing Then
                    data.infoResult.CaracteristicaFinal = New ArticuloCaracteristica().AddNew
                End If
                Dim drCaract As DataRow = data.infoResult.CaracteristicaFinal.NewRow
                drCaract("IDArticulo") = data.infoResult.IDArticuloConfigurado
                drCaract("IDCaracteristica") = drv.Row("IDCaracteristica")
                drCaract("Valor") = drv.Row("Valor")
                data.infoResult.CaracteristicaFinal.Rows.Add(drCaract)
            Next
        End If

        ProcessServer.ExecuteTask(Of Articulo.DatosArtCopia)(AddressOf Articulo.CopiarArticuloEstructura, datCopia, services)
        dtEstructuras = datCopia.dtEstructurasNew
        If Not dtEstructuras Is Nothing AndAlso dtEstructuras.Rows.Count > 0 Then
            If data.infoResult.ArticuloEstructuraFinal Is Nothing Then
                data.infoResult.ArticuloEstructuraFinal = dtEstructuras.Clone
            End If
            For Each drEstructura As DataRow In dtEstructuras.Rows
                data.infoResult.ArticuloEstructuraFinal.ImportRow(drEstructura)
            Next
        End If

        ProcessServer.ExecuteTask(Of Articulo.DatosArtCopia)(AddressOf Articulo.CopiarArticuloRuta, datCopia, services)
        dtRutas = datCopia.dtArticuloRutaNew
        If Not dtRutas Is Nothing AndAlso dtRutas.Rows.Count > 0 Then
            If data.infoResult.ArticuloRutaFinal Is Nothing Then
                data.infoResult.ArticuloRutaFinal = dtRutas.Clone
            End If
            For Each drRuta As DataRow In dtRutas.Rows
                data.infoResult.ArticuloRutaFinal.ImportRow(drRuta)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the ID of an existing final article, built from the requested IDArticuloConfigurado,
    ''' whose significant characteristic values equal those in the request, or an empty string if
    ''' none matches. Candidates come from the database and from infoResult.ArticuloFinal, so
    ''' articles made earlier in the same run by CrearArticulo are found too.
    ''' </summary>
    <Task()> Public Shared Function RecuperarArticuloConfigurado(ByVal data As DataRecuperarArticuloConfigurado, ByVal services As ServiceProvider) As String
        Dim drCaracteristicas() As DataRow
        Dim ClsArt As Articulo
        Dim dtArticulos As DataTable
        Dim strIDArticulo As String = String.Empty
        ClsArt = New Articulo
        Dim f As New Filter
        f.Add(New BooleanFilterItem("Configurable", False))
        f.Add(New StringFilterItem("IDArticuloConfigurado", data.infoRequest.ArticuloConfigurado))
        ' The where string is composed once and reused on the in-memory ArticuloFinal table, so
        ' database and in-memory candidates meet the same conditions.
        Dim strWhere As String = f.Compose(New AdoFilterComposer)
        dtArticulos = ClsArt.Filter(f)
        If Not data.infoResult.ArticuloFinal Is Nothing Then
            Dim drArticulos() As DataRow = data.infoResult.ArticuloFinal.Select(strWhere)
            If Not drArticulos Is Nothing AndAlso drArticulos.Length > 0 Then
                If dtArticulos Is Nothing Then
                    dtArticulos = ClsArt.AddNew
                End If
                For i As Integer = 0 To drArticulos.Length - 1
                    dtArticulos.ImportRow(drArticulos(i))
                Next
            End If
        End If

        drCaracteristicas = Nothing
        ' These rows only decide whether the search below runs; the values actually compared are
        ' read again through a DataView limited to significant characteristics.
        If Not data.infoRequest.CaracteristicasArticulo Is Nothing AndAlso data.infoRequest.CaracteristicasArticulo.Rows.Count > 0 Then
            Dim fComponente As New Filter
            fComponente.Add(New StringFilterItem("IDComponente", data.IDArticuloConfigurable))
            Dim strWhereComponente As String = fComponente.Compose(New AdoFilterComposer)
            drCaracteristicas = data.infoRequest.CaracteristicasArticulo.Select(strWhereComponente)
        End If

        If Not drCaracteristicas Is Nothing AndAlso drCaracteristicas.Length > 0 AndAlso Not dtArticulos Is Nothing AndAlso dtArticulos.Rows.Count > 0 Then
            Dim fArticulo As New Filter
            Dim fValor As New Filter
            Dim ClsArtCaract As New ArticuloCaracteristica
            ' Candidates are visited newest FechaAlta first, so when several articles match, the
            ' most recently created one is returned.
            For Each drArticulo As DataRow In dtArticulos.Select(Nothing, "FechaAlta DESC")
                fArticulo.Clear()
                fArticulo.Add(New StringFilterItem("IDArticulo", drArticulo("IDArticulo")))
                Dim dtCaractArticulo As DataTable = ClsArtCaract.Filter(fArticulo)
                ' A candidate with no stored characteristics falls back to the in-memory
                ' CaracteristicaFinal rows with the same IDArticulo, which covers articles created
                ' by CrearArticulo and not yet saved. This relies on ClsArtCaract.Filter returning
                ' a table rather than Nothing, because its schema is cloned.
                If dtCaractArticulo Is Nothing OrElse dtCaractArticulo.Rows.Count = 0 Then
                    If data.infoResult.CaracteristicaFinal Is Nothing Then
                        data.infoResult.CaracteristicaFinal = dtCaractArticulo.Clone
                    End If
                    Dim strWhereArticulo As String = fArticulo.Compose(New AdoFilterComposer)
                    Dim drCaractFinal() As DataRow = data.infoResult.CaracteristicaFinal.Select(strWhereArticulo)
                    If Not drCaractFinal Is Nothing AndAlso drCaractFinal.Length > 0 Then
                        If dtCaractArticulo Is Nothing Then
                            dtCaractArticulo = ClsArtCaract.AddNew
                        End If
                        For j As Integer = 0 To drCaractFinal.Length - 1
                            dtCaractArticulo.ImportRow(drCaractFinal(j))
                        Next
                    End If
                End If
                If Not dtCaractArticulo Is Nothing AndAlso dtCaractArticulo.Rows.Count > 0 Then
                    fArticulo.Clear()
                    fArticulo.Add(New StringFilterItem("IDComponente", data.IDArticuloConfigurable))
                    fArticulo.Add(New BooleanFilterItem("SignificativaArticulo", True))
                    Dim strWhereSignificativa As String = fArticulo.Compose(New AdoFilterComposer)
                    Dim dvSignificativas As New DataView(data.infoRequest.CaracteristicasArticulo, strWhereSignificativa, Nothing, DataViewRowState.CurrentRows)
                    ' Each significant characteristic that has a value in the request must appear
                    ' in the candidate with the same IDCaracteristica and Valor. A hit sets
                    ' strIDArticulo; the first miss clears it and drops the candidate. Example:
                    ' the request has COLOR=ROJO and TALLA=M, and candidate MESA_3 has COLOR=ROJO
                    ' and TALLA=L. COLOR sets "MESA_3", TALLA clears it, and the next candidate is
                    ' tried.
                    For Each drv As DataRowView In dvSignificativas
                        If Length(drv.Row("Valor")) > 0 Then
                            fValor.Clear()
                            fValor.Add(New StringFilterItem("IDCaracteristica", drv.Row("IDCaracteristica")))
                            fValor.Add(New StringFilterItem("Valor", CStr(drv.Row("Valor"))))
                            Dim strWhereValor As String = fValor.Compose(New AdoFilterComposer)
                            Dim dvValor As New DataView(dtCaractArticulo, strWhereValor, Nothing, DataViewRowState.CurrentRows)
                            If Not dvValor Is Nothing AndAlso dvValor.Count > 0 Then
                                strIDArticulo = CStr(dvValor(0).Row("IDArticulo"))
                            Else
                                strIDArticulo = String.Empty
                                Exit For
                            End If
                        End If
                    Next
                    ' strIDArticulo is non-empty only if every checked significant value matched,
                    ' so the search stops at the first fully matching candidate. A candidate with
                    ' no significant valued characteristic never sets it and is passed over.
                    If Length(strIDArticulo) > 0 Then
                        Exit For
                    End If
                End If
            Next
        End If

        Return strIDArticulo
    End Function

    ''' <summary>
    ''' Duplicates evaluator IDEvaluador as a new pending evaluator with fresh IDs, copying its
    ''' characteristics, conditions and actions, and returns the new ID and number. It returns
    ''' Nothing when the source evaluator does not exist. A transaction is begun on AdminData before
    ''' any read.
    ''' </summary>
    <Task()> Public Shared Function CopiarEvaluacion(ByVal IDEvaluador As Integer, ByVal services As ServiceProvider) As InfoResultCopiaEvaluador
        AdminData.BeginTx()
        Dim ClsEval As New cfgEvaluadorCabecera
        Dim dtEvaluador As DataTable
        Dim info As InfoResultCopiaEvaluador
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDEvaluador", IDEvaluador))
        dtEvaluador = ClsEval.Filter(f)
        Dim drNew As DataRow
        Dim strIDArticuloAConfigurar As String
        If Not dtEvaluador Is Nothing AndAlso dtEvaluador.Rows.Count > 0 Then
            info = New InfoResultCopiaEvaluador
            ' AddNewForm supplies the new header row, including its IDEvaluador and IDContador; a
            ' number is drawn from the counter only when IDContador is set.
            Dim dtNuevo As DataTable = ClsEval.AddNewForm
            If Length(dtNuevo.Rows(0)("IDContador")) > 0 Then
                dtNuevo.Rows(0)("NEvaluador") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(dtNuevo.Rows(0)("IDContador")), services)
            End If
            dtNuevo.Rows(0)("IDArticuloConfigurable") = dtEvaluador.Rows(0)("IDArticuloConfigurable")
            dtNuevo.Rows(0)("Estado") = EnumEstadoEvaluador.Pendiente
            dtNuevo.Rows(0)("IDEstructura") = dtEvaluador.Rows(0)("IDEstructura")
            dtNuevo.Rows(0)("IDRuta") = dtEvaluador.Rows(0)("IDRuta")

            Dim ClsArt As New Articulo
            ' IDArticuloAConfigurar is predicted from the configurable article's current
            ' IDArticuloConfigurado and ContRadical, for example "MESA_7", without raising the
            ' counter. If the article is not found, the variable is never assigned and Nothing is
            ' stored.
            Dim dtArticulo As DataTable = ClsArt.SelOnPrimaryKey(dtNuevo.Rows(0)("IDArticuloConfigurable"))
            If Not dtArticulo Is Nothing AndAlso dtArticulo.Rows.Count > 0 Then
                strIDArticuloAConfigurar = CStr(dtArticulo.Rows(0)("IDArticuloConfigurado") & "_" & dtArticulo.Rows(0)("ContRadical"))
            End If
            dtNuevo.Rows(0)("IDArticuloAConfigurar") = strIDArticuloAConfigurar
            info.IDEvaluador = CInt(dtNuevo.Rows(0)("IDEvaluador"))
            info.NEvaluador = CStr(dtNuevo.Rows(0)("NEvaluador"))

            ' Filter f still selects the source IDEvaluador, so each of the three child tables
            ' loads the source evaluator's rows. Every copy gets a new key from
            ' AdminData.GetAutoNumeric and points to the new evaluator.
            Dim dtCaracteristicas As DataTable = New CfgEvaluadorCaracteristica().Filter(f)
            Dim dtCaracteristicasNew As DataTable = dtCaracteristicas.Clone
            For Each drCaracteristica As DataRow In dtCaracteristicas.Select
                drNew = dtCaracteristicasNew.NewRow
                drNew.ItemArray = drCaracteristica.ItemArray
                drNew("IDEvaluadorCaracteristica") = AdminData.GetAutoNumeric
                drNew("IDEvaluador") = info.IDEvaluador
                dtCaracteristicasNew.Rows.Add(drNew)
            Next

            Dim dtCondiciones As DataTable = New CfgEvaluadorCondicion().Filter(f)
            Dim dtCondicionesNew As DataTable = dtCondiciones.Clone
            For Each drCondicion As DataRow In dtCondiciones.Select
                drNew = dtCondicionesNew.NewRow
                drNew.ItemArray = drCondicion.ItemArray
                drNew("IDEvaluadorCondicion") = AdminData.GetAutoNumeric
                drNew("IDEvaluador") = info.IDEvaluador
                dtCondicionesNew.Rows.Add(drNew)
            Next

            Dim dtAcciones As DataTable = New CfgEvaluadorAccion().Filter(f)
            Dim dtAccionesNew As DataTable = dtAcciones.Clone
            For Each drAccion As DataRow In dtAcciones.Select
                drNew = dtAccionesNew.NewRow
                drNew.ItemArray = drAccion.ItemArray
                drNew("IDEvaluadorAccion") = AdminData.GetAutoNumeric
                drNew("IDEvaluador") = info.IDEvaluador
                dtAccionesNew.Rows.Add(drNew)
            Next

            ' The header is saved before its child rows, so rows that refer to the new IDEvaluador
            ' are written after the row they refer to.
            BusinessHelper.UpdateTable(dtNuevo)
            BusinessHelper.UpdateTable(dtCaracteristicasNew)
            BusinessHelper.UpdateTable(dtCondicionesNew)
            BusinessHelper.UpdateTable(dtAccionesNew)
        End If
        Return info
    End Function

    ''' <summary>
    ''' Parameter holder that pairs an evaluator ID with its characteristics, conditions and actions
    ''' tables. The constructor stores references, so the caller's tables are shared, not copied.
    ''' </summary>
    Public Class DataEvaluarArticuloConfigurable
        Public IDEvaluador As Integer
        Public dtCaracteristicas As DataTable
        Public dtCondiciones As DataTable
        Public dtAcciones As DataTable

        Public Sub New(ByVal IDEvaluador As Integer, _
                       ByVal dtCaracteristicas As DataTable, _
                       ByVal dtCondiciones As DataTable, _
                       ByVal dtAcciones As DataTable)
            Me.IDEvaluador = IDEvaluador
            Me.dtCaracteristicas = dtCaracteristicas
            Me.dtCondiciones = dtCondiciones
            Me.dtAcciones = dtAcciones
        End Sub

    End Class

    ''' <summary>
    ''' Parameter holder for one characteristic with its data type, value type, parent
    ''' characteristic and CaracteristicaPadreInversa flag, plus a characteristics table, all stored
    ''' as given.
    ''' </summary>
    Public Class DataValorDependienteDeCaracteristicaPadre
        Public IDCaracteristica As String
        Public TipoDato As Business.BusinessEnum.enumTipoDato
        Public TipoValor As Business.BusinessEnum.enumTipoValor
        Public IDCaracteristicaPadre As String
        Public CaracteristicaPadreInversa As Boolean
        Public dtCaracteristicas As DataTable

        Public Sub New(ByVal IDCaracteristica As String, _
                       ByVal TipoDato As Business.BusinessEnum.enumTipoDato, _
                       ByVal TipoValor As Business.BusinessEnum.enumTipoValor, _
                       ByVal IDCaracteristicaPadre As String, _
                       ByVal CaracteristicaPadreInversa As Boolean, _
                       ByVal dtCaracteristicas As DataTable)

            Me.IDCaracteristica = IDCaracteristica
            Me.TipoDato = TipoDato
            Me.TipoValor = TipoValor
            Me.IDCaracteristicaPadre = IDCaracteristicaPadre
            Me.CaracteristicaPadreInversa = CaracteristicaPadreInversa
            Me.dtCaracteristicas = dtCaracteristicas
        End Sub
    End Class

    ''' <summary>
    ''' Parameter holder for one condition row together with the characteristics and evaluation
    ''' tables; all three are stored by reference.
    ''' </summary>
    Public Class DataEvaluarCondiciones
        Public drCondicion As DataRow
        Public dtCaracteristicas As DataTable
        Public dtEvaluacion As DataTable

        Public Sub New(ByVal drCondicion As DataRow, _
                           ByVal dtCaracteristicas As DataTable, _
                           ByVal dtEvaluacion As DataTable)


            Me.drCondicion = drCondicion
            Me.dtCaracteristicas = dtCaracteristicas
            Me.dtEvaluacion = dtEvaluacion

        End Sub

    End Class

End Class
