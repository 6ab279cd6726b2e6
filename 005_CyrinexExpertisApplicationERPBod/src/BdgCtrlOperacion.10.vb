' Registers the child data sets of an operation form with its parent form, binds them to the
' form's grids, fills default values for new grid lines, enables controls and recalculates litre
' totals. LoadProviderNeededData must run first: it creates the ProviderNeededData fields and
' picks planned or real entities from mClaseOperacion. NavigateForm then copies their Data into
' member tables and grids, sets defaults from the header row and the current destination line, and
' computes totals. CalcularTotales publishes its result in MDblTotalPendienteReal and the total
' boxes, then raises Habilitar_Merma_VariosDepositos. With Option Compare Text, string comparisons
' made with VB operators in this class ignore case.
Option Compare Text

Imports System.ComponentModel
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega.Operacion
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Bodega.Cuaderno
Imports Cyrinex.Expertis.Business.Negocio.Diario
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Engine.BE.ScriptBuilder
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL.DALHelper
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.Clases
Imports System.Drawing.Printing
Imports Cyrinex.Expertis.Business.Bodega.Balanza
Imports Cyrinex.Expertis.Business.Bodega.Operacion.Internal
Imports Cyrinex.Expertis.Business.Maquinaria
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Entity

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Métodos implementados"

    ''' <summary>
    ''' Builds the child data items only when a parent form exists and its entity is one of
    ''' EntidadesOperacionesBodega. Otherwise every mnd field stays Nothing, which is why the
    ''' binding methods below check each field for Nothing before use.
    ''' </summary>
    Protected Overridable Sub LoadProviderNeededData()

        ' Array.IndexOf compares with Equals, so Option Compare Text does not apply here. UCase
        ' makes the entity name upper case, so a match needs the entries of
        ' EntidadesOperacionesBodega stored in upper case.
        If Not FormularioPadre Is Nothing AndAlso Array.IndexOf(EntidadesOperacionesBodega, UCase(FormularioPadre.EntityName)) >= 0 Then

            Dim arrNeededDataFields As String()

            'OperacionVinoMaterial
            mndVinoMaterial = New ProviderNeededData
            'OperacionVinoCentro
            mndVinoCentro = New ProviderNeededData
            'OperacionVinoMOD
            mndVinoMOD = New ProviderNeededData
            'OperacionVinoVarios
            mndVinoVarios = New ProviderNeededData
            ' Both analysis items are created in every case, but only the Real branch gives them
            ' entity and view names, and only the Real block further down adds them to the form.
            mndVinoAnalisis = New ProviderNeededData
            mndVinoAnalisisVariable = New ProviderNeededData

            ' Solo se inserta al principio
            arrNeededDataFields = New String() {FieldNOperacion}

            '
            'Operación Vino
            '
            Select Case mClaseOperacion

                ' Planned operations get no analysis entities. Every entity and view name in this
                ' branch comes from OPERACION_PREVISTA, and the Real branch mirrors it with
                ' OPERACION_REAL.
                Case BdgClaseOperacion.Previsto

                    mndVinoMaterial.EntityName = OPERACION_PREVISTA.OperacionVinoMaterial
                    mndVinoMaterial.ViewName = OPERACION_PREVISTA.View_OperacionVinoMaterial

                    mndVinoCentro.EntityName = OPERACION_PREVISTA.OperacionVinoCentro
                    mndVinoCentro.ViewName = OPERACION_PREVISTA.View_OperacionVinoCentro

                    mndVinoMOD.EntityName = OPERACION_PREVISTA.OperacionVinoMOD
                    mndVinoMOD.ViewName = OPERACION_PREVISTA.View_OperacionVinoMOD

                    mndVinoVarios.EntityName = OPERACION_PREVISTA.OperacionVinoVarios
                    mndVinoVarios.ViewName = OPERACION_PREVISTA.View_OperacionVinoVarios


                Case BdgClaseOperacion.Real

                    mndVinoMaterial.EntityName = OPERACION_REAL.OperacionVinoMaterial
                    mndVinoMaterial.ViewName = OPERACION_REAL.View_OperacionVinoMaterial

                    mndVinoCentro.EntityName = OPERACION_REAL.OperacionVinoCentro
                    mndVinoCentro.ViewName = OPERACION_REAL.View_OperacionVinoCentro

                    mndVinoMOD.EntityName = OPERACION_REAL.OperacionVinoMOD
                    mndVinoMOD.ViewName = OPERACION_REAL.View_OperacionVinoMOD

                    mndVinoVarios.EntityName = OPERACION_REAL.OperacionVinoVarios
                    mndVinoVarios.ViewName = OPERACION_REAL.View_OperacionVinoVarios

                    mndVinoAnalisis.EntityName = OPERACION_REAL.OperacionVinoAnalisis
                    mndVinoAnalisis.ViewName = OPERACION_REAL.View_OperacionVinoAnalisis


                    mndVinoAnalisisVariable.EntityName = OPERACION_REAL.OperacionVinoVariable
                    mndVinoAnalisisVariable.ViewName = OPERACION_REAL.View_OperacionVinoVariable


            End Select

            'Se hace el IsNotNew los NeededData de las entidades hijas de Vinos, 
            'con relación 1 a 1 con índice en la entidad maestra
            '
            mndVinoMaterial.Name = mndVinoMaterial.EntityName
            ' Each child links to the master by the single field FieldNOperacion, used as both the
            ' primary and the secondary field. All items share one arrNeededDataFields array, so
            ' changing that array changes the link for every item.
            mndVinoMaterial.RelationMode = RelationMode.IsNotNew
            mndVinoMaterial.PrimaryDataFields = arrNeededDataFields
            mndVinoMaterial.SecondaryDataFields = arrNeededDataFields
            ' Registering the item with the parent form is what later fills mndVinoMaterial.Data,
            ' which NavigateForm and AsignNeededDataToGrids read.
            Me.FormularioPadre.AddDataItem(mndVinoMaterial)


            mndVinoCentro.Name = mndVinoCentro.EntityName
            mndVinoCentro.RelationMode = RelationMode.IsNotNew
            mndVinoCentro.PrimaryDataFields = arrNeededDataFields
            mndVinoCentro.SecondaryDataFields = arrNeededDataFields
            Me.FormularioPadre.AddDataItem(mndVinoCentro)


            mndVinoMOD.Name = mndVinoMOD.EntityName
            mndVinoMOD.RelationMode = RelationMode.IsNotNew
            mndVinoMOD.PrimaryDataFields = arrNeededDataFields
            mndVinoMOD.SecondaryDataFields = arrNeededDataFields
            Me.FormularioPadre.AddDataItem(mndVinoMOD)

            mndVinoVarios.Name = mndVinoVarios.EntityName
            mndVinoVarios.RelationMode = RelationMode.IsNotNew
            mndVinoVarios.PrimaryDataFields = arrNeededDataFields
            mndVinoVarios.SecondaryDataFields = arrNeededDataFields
            Me.FormularioPadre.AddDataItem(mndVinoVarios)

            ' Adds the analysis items only for real operations. AsignNeededDataToGrids and
            ' LoadGridDefaultValuesImputacionesVino check the same class before they touch the
            ' analysis data or grid.
            If mClaseOperacion = BdgClaseOperacion.Real Then
                mndVinoAnalisis.Name = OPERACION_REAL.OperacionVinoAnalisis
                mndVinoAnalisis.RelationMode = RelationMode.IsNotNew
                mndVinoAnalisis.PrimaryDataFields = arrNeededDataFields
                mndVinoAnalisis.SecondaryDataFields = arrNeededDataFields
                ' The analysis item gets the same UpdateOrder of -1 as the lot tables below.
                mndVinoAnalisis.UpdateOrder = -1
                Me.FormularioPadre.AddDataItem(mndVinoAnalisis)


                mndVinoAnalisisVariable.Name = OPERACION_REAL.OperacionVinoVariable
                mndVinoAnalisisVariable.RelationMode = RelationMode.IsNotNew
                mndVinoAnalisisVariable.PrimaryDataFields = arrNeededDataFields
                mndVinoAnalisisVariable.SecondaryDataFields = arrNeededDataFields
                mndVinoAnalisisVariable.UpdateOrder = -1
                Me.FormularioPadre.AddDataItem(mndVinoAnalisisVariable)

            End If

            '
            'Tablas de Lotes (sólo Material)
            '
            mndLotesMaterial = New ProviderNeededData
            ' This Select uses the ClaseOperacion property, while the wine items above use the
            ' mClaseOperacion field. Any change to how the class is chosen has to keep both in
            ' agreement.
            Select Case ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    mndLotesMaterial.EntityName = OPERACION_PREVISTA.OperacionMaterialLote
                    mndLotesMaterial.ViewName = OPERACION_PREVISTA.View_OperacionMaterialLote
                Case BdgClaseOperacion.Real
                    mndLotesMaterial.EntityName = OPERACION_REAL.OperacionMaterialLote
                    mndLotesMaterial.ViewName = OPERACION_REAL.View_OperacionMaterialLote
            End Select
            ' The item Name is set to its entity name, as for the wine items. The analysis items
            ' are instead named directly from the OPERACION_REAL constants.
            mndLotesMaterial.Name = mndLotesMaterial.EntityName
            mndLotesMaterial.PrimaryDataFields = arrNeededDataFields
            mndLotesMaterial.SecondaryDataFields = arrNeededDataFields
            mndLotesMaterial.RelationMode = RelationMode.IsNotNew
            'Actualizaremos con el mismo valor que sus entidades relacionadas
            mndLotesMaterial.UpdateOrder = -1
            Me.FormularioPadre.AddDataItem(mndLotesMaterial)

            'OperacionVinoMaterialLote
            mndLotesVinoMaterial = New ProviderNeededData
            Select Case ClaseOperacion
                Case BdgClaseOperacion.Previsto
                    mndLotesVinoMaterial.EntityName = OPERACION_PREVISTA.OperacionVinoMaterialLote
                    mndLotesVinoMaterial.ViewName = OPERACION_PREVISTA.View_OperacionVinoMaterialLote
                Case BdgClaseOperacion.Real
                    mndLotesVinoMaterial.EntityName = OPERACION_REAL.OperacionVinoMaterialLote
                    mndLotesVinoMaterial.ViewName = OPERACION_REAL.View_OperacionVinoMaterialLote
            End Select
            mndLotesVinoMaterial.Name = mndLotesVinoMaterial.EntityName
            mndLotesVinoMaterial.PrimaryDataFields = arrNeededDataFields
            mndLotesVinoMaterial.SecondaryDataFields = arrNeededDataFields
            mndLotesVinoMaterial.RelationMode = RelationMode.IsNotNew
            'Actualizaremos con el mismo valor que sus entidades relacionadas
            mndLotesVinoMaterial.UpdateOrder = -1
            Me.FormularioPadre.AddDataItem(mndLotesVinoMaterial)

        End If

    End Sub


    ''' <summary>
    ''' The order of calls matters. The lot tables and header binding come first, then the grid data
    ''' sources, and only then the control enabling, totals and defaults that read those grids.
    ''' Defaults and AllowAddNew depend on GrdOperacionDestino already having its rows.
    ''' </summary>
    Protected Overridable Sub NavigateForm()

        ' Tamaño
        Me.GetSizeSplits()

        ' Modo solo lectura para los campos clave
        Me.CntNOperacion.Enabled = False

        'Corrige el error de validación: “El valor debe ser mayor que cero”
        'Ya que viene con el valor NULO(Nothing)
        Me.NtbCantidad.Value = 0

        'Enlaza con su control NeededData

        If Not mndLotesMaterial Is Nothing Then mdtLotesMaterial = mndLotesMaterial.Data

        'OperacionVinoMaterialLote
        If Not mndLotesVinoMaterial Is Nothing Then mdtLotesVinoMaterial = mndLotesVinoMaterial.Data

        ' Enlaza la pantalla con el DataTable de Cabecera
        Me.BindingCabecera()

        'Enlazamos la tablas de OperacionVino
        Me.AsignNeededDataToGrids()

        ' Establecemos la disposición de los controles
        Me.HabilitarControles()

        ' Totals are computed after binding because they sum GrdOperacionOrigen and
        ' GrdOperacionDestino, and they then raise the merma event that handlers may use to enable
        ' controls.
        Me.CalcularTotales()

        ' Si corresponde el enlace con una OF se realiza la comprobación
        Me.ComprobarOF()

        ' Limpiamos el grid donde se reparten los costes de personal
        Me.ClearRepartoGrupoMOD()

        'Carga los valores por defecto de los grids
        Me.LoadGridsDefaultValues()

        'Inserción de imputaciones de vino.
        HabilitarControlesInserccionImputacionesVino()

        'Se lanza el evento OperacionDestino_SelectionChanged para que recargue los grids del vino
        '
        GrdOperacionDestino_SelectionChanged(GrdOperacionDestino, Nothing)

        ' Runs last so that moving to the first line happens after all grids are bound and their
        ' defaults are set.
        PosicionarPrimeraLinea()

    End Sub


    ''' <summary>
    ''' The four steps run in this fixed order. If two of them set the same control, the later step
    ''' decides the final state, so the per-state, per-mark and per-operation-type rules can
    ''' override the header settings.
    ''' </summary>
    Protected Overridable Sub HabilitarControles()

        ' Cabecera
        Me.HabilitarControlesCabecera()

        'comprueba los permisos
        Me.HabilitarControlesPorEstado()

        'Habilita el grid de Maquinaria
        Me.HabilitarControlesPorMarcas()

        'Habilita los controles en función de TipoOperación
        Me.HabilitarControlesPorTipoOperacion()

    End Sub

#End Region

#Region "Métodos Carga de nuevas líneas"

    'Carga los valores por defecto de los grids
    Protected Overridable Sub LoadGridsDefaultValuesImputacionesGlobales()

        ' Without a current row there is nothing to copy. A row marked Deleted would throw when
        ' its values are read through ADO.NET, so defaults keep their previous values in both
        ' cases.
        If Not Me.CurrentRow Is Nothing AndAlso Me.CurrentRow.RowState <> DataRowState.Deleted Then

            ' Fecha
            GrdOperacionMaterial.Columns("Fecha").DefaultValue = Me.CurrentRow("Fecha")
            ' New lines in each cost grid inherit the header date. The wine material grid gets its
            ' date in LoadGridDefaultValuesImputacionesVino instead, with a fallback to Today.
            GrdOperacionMOD.Columns("Fecha").DefaultValue = Me.CurrentRow("Fecha")
            GrdOperacionVinoMOD.Columns("Fecha").DefaultValue = Me.CurrentRow("Fecha")
            GrdOperacionCentro.Columns("Fecha").DefaultValue = Me.CurrentRow("Fecha")
            GrdOperacionVarios.Columns("Fecha").DefaultValue = Me.CurrentRow("Fecha")

            'NOperacion OperacionOrigen, OperacionDestino
            If GrdOperacionOrigen.Columns.Contains(FieldNOperacion) Then GrdOperacionOrigen.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)
            ' The origin and destination grids are checked with Contains before their
            ' FieldNOperacion column is used. The cost grids below use the column directly, so it
            ' must exist there.
            If GrdOperacionDestino.Columns.Contains(FieldNOperacion) Then GrdOperacionDestino.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)

            ' Material / Centro / MOD / Vario
            GrdOperacionMaterial.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)
            GrdOperacionCentro.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)
            GrdOperacionMOD.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)
            GrdOperacionVarios.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)


        End If

    End Sub

    'Carga los valores por defecto de los grids
    Protected Overridable Sub LoadGridDefaultValuesImputacionesVino()

        'Inserción de imputaciones de vino.
        If General.GridWithRegs(GrdOperacionDestino) Then


            'Tablas paralelas al vino origen
            GrdOperacionVinoCentro.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)
            ' The wine cost grids get defaults only when the destination grid has rows. This block
            ' reads Me.CurrentRow without the Nothing and Deleted checks made in the global
            ' method.
            GrdOperacionVinoMaterial.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)
            GrdOperacionVinoMOD.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)
            GrdOperacionVinoVarios.Columns(FieldNOperacion).DefaultValue = Me.CurrentRow(FieldNOperacion)

            ' The destination line id is copied only when it is not DBNull. If it is DBNull, the
            ' wine grids keep whatever line id default they had before, not a cleared value.
            If Not IsDBNull(GrdOperacionDestino.GetValue(FieldIDLineaOperacionVino)) Then
                GrdOperacionVinoCentro.Columns(FieldIDLineaOperacionVino).DefaultValue = GrdOperacionDestino.GetValue(FieldIDLineaOperacionVino)
                GrdOperacionVinoMaterial.Columns(FieldIDLineaOperacionVino).DefaultValue = GrdOperacionDestino.GetValue(FieldIDLineaOperacionVino)
                GrdOperacionVinoMOD.Columns(FieldIDLineaOperacionVino).DefaultValue = GrdOperacionDestino.GetValue(FieldIDLineaOperacionVino)
                GrdOperacionVinoVarios.Columns(FieldIDLineaOperacionVino).DefaultValue = GrdOperacionDestino.GetValue(FieldIDLineaOperacionVino)
                If ClaseOperacion = BdgClaseOperacion.Real Then
                    ' The analysis grid only has data for real operations, because only then is it
                    ' bound in AsignNeededDataToGrids.
                    GrdOperacionVinoAnalisis.Columns(FieldIDLineaOperacionVino).DefaultValue = GrdOperacionDestino.GetValue(FieldIDLineaOperacionVino)
                End If
            End If

            ' A new wine centre line defaults to the Cantidad of the selected destination line.
            ' For example, a destination line of 500 gives a new centre line of 500.
            GrdOperacionVinoCentro.Columns("Cantidad").DefaultValue = GrdOperacionDestino.GetValue("Cantidad")

            ' If the header date is null, Nz falls back to Today, so new wine material lines
            ' always get a date.
            GrdOperacionVinoMaterial.Columns("Fecha").DefaultValue = Nz(Me.CurrentRow("Fecha"), Today)

        End If

    End Sub

    'Prepara el origen de datos para cada grid
    Protected Overridable Sub AsignNeededDataToGrids()

        'Inserción de imputaciones de vino.
        If Not mndVinoMaterial Is Nothing Then GrdOperacionVinoMaterial.DataSource = mndVinoMaterial.Data
        ' Each grid is bound only if its item was created, because LoadProviderNeededData skips
        ' all items for forms outside EntidadesOperacionesBodega.
        If Not mndVinoCentro Is Nothing Then GrdOperacionVinoCentro.DataSource = mndVinoCentro.Data
        If Not mndVinoMOD Is Nothing Then GrdOperacionVinoMOD.DataSource = mndVinoMOD.Data
        If Not mndVinoVarios Is Nothing Then GrdOperacionVinoVarios.DataSource = mndVinoVarios.Data

        ' For real operations the analysis data is kept only in mdtVinoAnalisis. The analysis grid
        ' is bound to the variable data instead, and both checks also skip a Data value of
        ' Nothing.
        If ClaseOperacion = BdgClaseOperacion.Real Then
            If Not mndVinoAnalisis Is Nothing AndAlso Not mndVinoAnalisis.Data Is Nothing Then
                mdtVinoAnalisis = mndVinoAnalisis.Data
            End If
            If Not mndVinoAnalisisVariable Is Nothing AndAlso Not mndVinoAnalisisVariable.Data Is Nothing Then
                GrdOperacionVinoAnalisis.DataSource = mndVinoAnalisisVariable.Data
            End If
        End If
    End Sub
    'Habilita o no el AllowAddNew de los grids de imputaciones de vino, si en grid destino están vacíos.
    Protected Overridable Sub HabilitarControlesInserccionImputacionesVino()

        'Inserción de imputaciones de vino.

        If GrdOperacionDestino.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True Then

            ' A Row of -1 means no destination line is selected, so wine cost lines, which need a
            ' parent destination line, cannot be added. When the destination grid itself disallows
            ' adding, the wine grids' AllowAddNew is left as it was.
            If GrdOperacionDestino.Row > -1 Then

                GrdOperacionVinoCentro.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                GrdOperacionVinoMaterial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                GrdOperacionVinoMOD.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                GrdOperacionVinoVarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True

            Else

                GrdOperacionVinoCentro.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                GrdOperacionVinoMaterial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                GrdOperacionVinoMOD.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
                GrdOperacionVinoVarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False

            End If
        End If
    End Sub

    'Carga los valores por defecto de los grids
    Protected Overridable Sub LoadGridsDefaultValues()

        'Carga los valores por defecto de los grids globales
        LoadGridsDefaultValuesImputacionesGlobales()

        'Carga los valores por defecto de los grids de imputaciones de vino.
        Me.LoadGridDefaultValuesImputacionesVino()

    End Sub

#End Region

#Region "Funciones de Totalización, evaluación de condiciones, etc."

    ''' <summary>
    ''' Computes the litres still pending as origin minus destination minus positive shrinkage, plus
    ''' the absolute value of negative shrinkage, all in litres. Example: origin 1000, destination
    ''' 900, one origin row with Merma 20 and one with Merma -5, both at factor 1, gives
    ''' 1000-900-20+5 = 85.
    ''' </summary>
    Protected Overridable Sub CalcularTotales()

        Dim dblCantidadTotalPendienteReal, dblCantidadTotalOrigen, dblCantidadTotalDestino As Double
        Dim dblLitrosMermaOrigen As Double
        Dim dblTotalMermaOrigen As Double

        ' The total is reset before anything is computed, so a failure later in the method leaves
        ' 0 rather than a stale value.
        MDblTotalPendienteReal = 0 '40566

        'OJO Se totaliza con Getotal porque si no, no tiene en cuenta los datos de Fusión
        dblCantidadTotalOrigen = GrdOperacionOrigen.GetTotal(GrdOperacionOrigen.Columns("Litros"), Janus.Windows.GridEX.AggregateFunction.Sum)
        ' Both sums use the Litros column, so they are already in litres. Merma, by contrast, is
        ' in each row's own unit and is converted below.
        dblCantidadTotalDestino = GrdOperacionDestino.GetTotal(GrdOperacionDestino.Columns("Litros"), Janus.Windows.GridEX.AggregateFunction.Sum)

        ' The shrinkage loop runs only when the origin grid has a data source. CType to DataTable
        ' throws if that source is some other type, such as a DataView.
        If Not GrdOperacionOrigen.DataSource Is Nothing Then

            'Merma del Origen

            Dim mdtOrigen As DataTable
            Dim drOrigen As DataRow

            mdtOrigen = CType(GrdOperacionOrigen.DataSource, DataTable)

            For Each drOrigen In mdtOrigen.Rows
                ' Skips deleted rows, whose values cannot be read, and rows without an article or
                ' unit, because the conversion factor needs both.
                If Not drOrigen.RowState = DataRowState.Deleted AndAlso _
                    Length(drOrigen("IDArticulo")) > 0 AndAlso _
                    Length(drOrigen("IDUDMedida")) > 0 Then

                    'Litros de merma OrigenLínea
                    If Nz(drOrigen("Merma"), 0) < 0 Then
                        ' Negative shrinkage is converted from the row's unit to
                        ' mstrUDMedidaLitros and added back as a positive amount. For example,
                        ' Merma -2 with a factor of 100 adds 200 litres to the pending total.
                        dblLitrosMermaOrigen += Math.Abs(Nz(drOrigen("Merma"), 0)) * _
                                                ExpertisApp.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                (AddressOf ArticuloUnidadAB.FactorDeConversion, _
                                                 New ArticuloUnidadAB.DatosFactorConversion(drOrigen("IDArticulo"), _
                                                                                            drOrigen("IDUDMedida"), _
                                                                                            mstrUDMedidaLitros, True))
                    Else
                        ' Zero or positive shrinkage is converted the same way and later
                        ' subtracted from the pending total. A null Merma counts as 0 and changes
                        ' nothing.
                        dblTotalMermaOrigen += Nz(drOrigen("Merma"), 0) * _
                                                    ExpertisApp.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double) _
                                                    (AddressOf ArticuloUnidadAB.FactorDeConversion, _
                                                     New ArticuloUnidadAB.DatosFactorConversion(drOrigen("IDArticulo"), _
                                                                                                drOrigen("IDUDMedida"), _
                                                                                                mstrUDMedidaLitros, True))
                    End If
                End If
            Next

        End If

        ' Calcula la cantidad total, restando los datos reales
        dblCantidadTotalPendienteReal = (dblCantidadTotalOrigen - dblCantidadTotalDestino - dblTotalMermaOrigen) + dblLitrosMermaOrigen

        ' The result is stored in MDblTotalPendienteReal so other members and event handlers can
        ' read it without recomputing.
        MDblTotalPendienteReal = dblCantidadTotalPendienteReal

        ' Manda el total real al control
        NtbTotalPendiente.Value = dblCantidadTotalPendienteReal
        ' The origin and destination boxes show the raw Litros sums, not corrected for shrinkage.
        ' Only the pending box includes shrinkage.
        NtbTotalOrigen.Value = dblCantidadTotalOrigen
        NtbTotalDestino.Value = dblCantidadTotalDestino

        ' The event is raised only after every total box and MDblTotalPendienteReal are updated,
        ' so handlers see the new values.
        Me.HabilitarRepartir_Merma_VariosDepositos()

    End Sub


    ''' <summary>
    ''' Overridable wrapper around the event, letting derived controls change when or whether
    ''' Habilitar_Merma_VariosDepositos is raised after totals are recalculated.
    ''' </summary>
    Protected Overridable Sub HabilitarRepartir_Merma_VariosDepositos()

        ' Lanza el evento
        RaiseEvent Habilitar_Merma_VariosDepositos()

    End Sub


#End Region


End Class
