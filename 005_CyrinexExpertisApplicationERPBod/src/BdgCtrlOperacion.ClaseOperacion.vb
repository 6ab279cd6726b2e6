' Option Compare Text makes every string comparison in this file case-insensitive. The code
' handles lot breakdowns for two material grids of an operation control: wine-material lines
' (GrdOperacionVinoMaterial with mdtLotesVinoMaterial) and global material lines
' (GrdOperacionMaterial with mdtLotesMaterial). When a lot picker closes with OK, the current
' line's breakdown rows are deleted and rebuilt, one per stock entry with a nonzero quantity. When
' it is cancelled, the quantity is recalculated from the single lot shown in the grid.
' AbrirDesgloseLotesGlobal chooses between showing existing lot rows and opening the picker. The
' Load handler runs the setup steps in a fixed order.
Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.BodegaBascula
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI


Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

    'Mermas:


    'Horas por defecto:
    'Fin de Horas por defecto

#Region "Stock poder en materiales (Desgloses)"
    ''' <summary>
    ''' Receives the result of the mLotesVino picker for the selected wine-material line. OK
    ''' rebuilds that line's rows in mdtLotesVinoMaterial from e.Lote's StockData. Cancel
    ''' recalculates quantities only when the grid's Lote resolves to a lot.
    ''' </summary>
    Protected Overridable Sub mLotesVino_ReturningData(ByVal sender As System.Object, ByVal e As ReturningLoteDataEventArgs) Handles mLotesVino.ReturningData
        Dim lote As String = Nothing
        Dim ubicacion As String = Nothing

        If e.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Only a parent in DataChanged is moved to Modified; parents in any other state are
            ' left alone.
            If Not mFormularioPadre Is Nothing AndAlso mFormularioPadre.RecordsState = RecordsState.DataChanged Then
                mFormularioPadre.RecordsState = RecordsState.Modified
            End If

            ' If StockData is Nothing, the existing rows and the grid cells stay untouched.
            If Not DirectCast(e.Lote, DesgloseBase).StockData Is Nothing Then

                Dim filtro As Filter
                Dim vinoMaterial() As DataRow

                filtro = New Filter
                ' Selects this line's rows by the grid's line id and deletes them.
                ' DataTable.Select returns only current rows, so rows deleted earlier are not
                ' picked up again.
                filtro.Add(FieldIDLineaMaterialLineas, GrdOperacionVinoMaterial.GetValue(FieldIDLineaMaterialLineas))
                vinoMaterial = Me.mdtLotesVinoMaterial.Select(filtro.Compose(New AdoFilterComposer))

                For Each linea As DataRow In vinoMaterial
                    linea.Delete()
                Next

                Dim multiLote As Boolean = False
                Dim numLotes As Integer = 0

                For Each datoStock As StockData In DirectCast(e.Lote, DesgloseBase).StockData
                    ' Entries with zero quantity create no row and are not counted as lots.
                    If datoStock.Cantidad <> 0 Then
                        Dim filaLote As DataRow = mdtLotesVinoMaterial.NewRow

                        filaLote(FieldNOperacion) = Me.CurrentRow(FieldNOperacion)
                        filaLote(FieldIDLineaMaterialLineasLote) = Guid.NewGuid
                        filaLote(FieldIDLineaMaterialLineas) = Me.GrdOperacionVinoMaterial.GetValue(FieldIDLineaMaterialLineas)
                        filaLote("Lote") = datoStock.Lote
                        filaLote("Ubicacion") = datoStock.Ubicacion

                        filaLote("Cantidad") = datoStock.Cantidad

                        ' Only real operations copy the seal series and used range, and they write
                        ' that range into both the NDesde/NHasta pair and the
                        ' NDesdePrecinta/NHastaPrecinta pair. Planned operations leave those
                        ' columns at their defaults.
                        Select Case Me.ClaseOperacion
                            Case BdgClaseOperacion.OperacionReal
                                filaLote("SeriePrecinta") = datoStock.PrecintaNSerie
                                filaLote("NDesde") = datoStock.PrecintaUtilizadaDesde
                                filaLote("NHasta") = datoStock.PrecintaUtilizadaHasta
                                filaLote("NDesdePrecinta") = datoStock.PrecintaUtilizadaDesde
                                filaLote("NHastaPrecinta") = datoStock.PrecintaUtilizadaHasta
                        End Select

                        ' A new row is added from filaLote's values; filaLote itself is never
                        ' attached to the table.
                        mdtLotesVinoMaterial.Rows.Add(filaLote.ItemArray)

                        ' The first kept entry supplies lote and ubicacion, and any later kept
                        ' entry sets multiLote. For example, quantities 5, 0 and 3 give two rows,
                        ' numLotes 2 and multiLote True.
                        If Length(lote) = 0 Then
                            lote = datoStock.Lote
                            ubicacion = datoStock.Ubicacion
                        Else
                            multiLote = True
                        End If
                        numLotes += 1
                    End If
                Next

                ' With several lots, the grid's NumLotes, Lote and Ubicacion keep their old
                ' values. With one lot they show that lot. If every entry was zero, NumLotes
                ' becomes 0 and Lote and Ubicacion become Nothing.
                If Not multiLote Then
                    GrdOperacionVinoMaterial.Value("NumLotes") = numLotes
                    GrdOperacionVinoMaterial.Value("Lote") = lote
                    GrdOperacionVinoMaterial.Value("Ubicacion") = ubicacion
                End If

            End If

        ElseIf e.DialogResult = Windows.Forms.DialogResult.Cancel Then

            ' Cancel path: the breakdown table is not changed here.
            Dim IDVinoMaterial As Guid = GrdOperacionVinoMaterial.GetValue(FieldIDLineaMaterialLineas)
            If Length(GrdOperacionVinoMaterial.Value("Lote")) > 0 Then

                ' Introduzco la cantidad que me ha quedado en la pantalla Desglose Operacion Vino Material
                Dim loteDesglose As String
                ' Appending String.Empty turns null cell values into empty strings before CStr, so
                ' the lookup never gets Nothing.
                loteDesglose = GetLoteDesdeIDLote(CStr(GrdOperacionVinoMaterial.Value("Lote") & String.Empty), _
                                           CStr(GrdOperacionVinoMaterial.Value("IDArticulo") & String.Empty), CStr(GrdOperacionVinoMaterial.Value("IDAlmacen") & String.Empty), CStr(GrdOperacionVinoMaterial.Value("Ubicacion") & String.Empty))

                If Length(loteDesglose) > 0 Then

                    ' The quantity passed is Cantidad plus Merma, with empty cells taken as 0. For
                    ' example, Cantidad 100 and Merma 2 give 102.
                    RecalcularQMaterialLotes(Nz(GrdOperacionVinoMaterial.Value("Cantidad"), 0) + Nz(GrdOperacionVinoMaterial.Value("Merma"), 0), _
                                            IDVinoMaterial, _
                                            (loteDesglose & String.Empty), _
                                            CStr(GrdOperacionVinoMaterial.Value("Ubicacion") & String.Empty), _
                                            GrdOperacionVinoMaterial.Value("IDArticulo"), _
                                            GrdOperacionVinoMaterial.Value("IDAlmacen"), _
                                            GrdOperacionVinoMaterial, _
                                            False, loteDesglose, GrdOperacionVinoMaterial.Value("Ubicacion"))

                Else
                    ' Hay varios lotes
                    ' No hago nada
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs only for articles with GestionStockPorLotes set and a selected row. It ensures the line
    ''' has an id, then either shows its existing lot rows in a user dialog or opens the mLotes
    ''' picker, whose result comes back through mLotesGlobal_ReturningData.
    ''' </summary>
    Protected Overridable Sub AbrirDesgloseLotesGlobal()

        If Nz(GrdOperacionMaterial.GetValue("GestionStockPorLotes"), False) Then
            If GrdOperacionMaterial.Row > -1 Then

                ' Gives a line without an id a fresh Guid so that lot rows can be linked to it.
                ' The Empty check below then passes.
                If Length(GrdOperacionMaterial.GetValue(FieldIDLineaMaterialGlobal)) = 0 Then
                    ' setear nuevo guid
                    Me.GrdOperacionMaterial.SetValue(FieldIDLineaMaterialGlobal, System.Guid.NewGuid)
                End If

                If Not Me.GrdOperacionMaterial.GetValue(FieldIDLineaMaterialGlobal).Equals(System.Guid.Empty) Then

                    Dim filasLote() As DataRow
                    ' filasLote stays Nothing when the table is missing or empty, which leads to
                    ' the picker branch.
                    If Not Me.mdtLotesMaterial Is Nothing AndAlso Me.mdtLotesMaterial.Rows.Count > 0 Then
                        Dim oFilter As New GuidFilterItem(Me.FieldIDLineaMaterialGlobal, Me.GrdOperacionMaterial.GetValue(Me.FieldIDLineaMaterialGlobal))
                        filasLote = Me.mdtLotesMaterial.Select(oFilter.Compose(New AdoFilterComposer))
                    End If
                    Dim dialogo As OperacionVinoMaterialLoteUserDialog

                    If Not filasLote Is Nothing AndAlso filasLote.Length > 0 Then

                        ' Planned operations let the user delete lot rows in the dialog; real
                        ' operations do not.
                        Select Case Me.ClaseOperacion
                            Case BdgClaseOperacion.OperacionPrevista
                                dialogo = New OperacionVinoMaterialLoteUserDialog(True, New BdgOperacionPlanMaterialLote)
                                dialogo.CanDelete = True
                            Case BdgClaseOperacion.OperacionReal
                                dialogo = New OperacionVinoMaterialLoteUserDialog(True, New BdgOperacionMaterialLote)
                                dialogo.CanDelete = False
                        End Select

                        dialogo.mArticulo = GrdOperacionMaterial.GetValue("IDArticulo") & String.Empty

                        dialogo.mAlmacen = GrdOperacionMaterial.GetValue("IDAlmacen") & String.Empty
                        dialogo.mDocumento = CStr(Me.CurrentRow(Me.FieldNOperacion))
                        dialogo.mTextoDocumento = ExpertisApp.Traslate("Operación Nº. ")



                        ' The dialog works on a copy made by CopyToDataTable, so it never edits
                        ' mdtLotesMaterial directly. Deletions come back through RecordsDeleted to
                        ' UserDialogRecordsDeletedGlobal.
                        dialogo.Grid.DataSource = DataTableExtensions.CopyToDataTable(Of DataRow)(filasLote)

                        ' The handler is attached only while the modal dialog is open and is
                        ' removed before Dispose.
                        AddHandler dialogo.RecordsDeleted, AddressOf UserDialogRecordsDeletedGlobal
                        dialogo.ShowDialog()
                        RemoveHandler dialogo.RecordsDeleted, AddressOf UserDialogRecordsDeletedGlobal
                        dialogo.Dispose()

                    Else
                        Me.GrdOperacionMaterial.Col = 0

                        ' Refreshes CantidadBruto from Cantidad and Merma so that the zero check
                        ' below sees the current total.
                        SetCantidadBruto(Me.GrdOperacionMaterial)

                        ' A line whose gross quantity is zero does not open the picker.
                        If Nz(GrdOperacionMaterial.GetValue("CantidadBruto"), 0) <> 0 Then
                            Me.mLotes.RefreshData(Nothing)
                            ' The picker gets the line's id as its only argument, as a string.
                            Me.mLotes.ShowDialog(New String() {Me.GrdOperacionMaterial.GetValue(Me.FieldIDLineaMaterialGlobal).ToString})
                        End If

                    End If

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when any non-deleted row of mdtLotesVinoMaterial carries this wine-material id.
    ''' A missing or empty table, or Guid.Empty, falls through to the implicit default False.
    ''' </summary>
    Protected Overridable Function ExisteDesgloseLotesOperacionVinoMaterial(ByVal IDVinoMaterial As Guid) As Boolean

        If Not Me.mdtLotesVinoMaterial Is Nothing AndAlso Me.mdtLotesVinoMaterial.Rows.Count > 0 Then

            If Not IDVinoMaterial.Equals(System.Guid.Empty) Then
                Dim filas As List(Of DataRow)
                ' Field(Of Guid) needs a non-null id in every row that gets compared.
                filas = (From row As DataRow In Me.mdtLotesVinoMaterial.AsEnumerable Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of System.Guid)(Me.FieldIDLineaMaterialLineas) = IDVinoMaterial Select row).ToList

                If Not filas Is Nothing AndAlso filas.Count > 0 Then
                    Return True
                End If
            End If
        End If
    End Function


    ''' <summary>
    ''' Same test as the wine-material version, applied to mdtLotesMaterial and keyed on
    ''' FieldIDLineaMaterialGlobal.
    ''' </summary>
    Protected Overridable Function ExisteDesgloseLotesOperacionMaterial(ByVal IDOperacionMaterial As Guid) As Boolean

        If Not Me.mdtLotesMaterial Is Nothing AndAlso Me.mdtLotesMaterial.Rows.Count > 0 Then

            If Not IDOperacionMaterial.Equals(System.Guid.Empty) Then
                Dim filas As List(Of DataRow)
                filas = (From row As DataRow In Me.mdtLotesMaterial.AsEnumerable Where row.RowState <> DataRowState.Deleted AndAlso row.Field(Of System.Guid)(Me.FieldIDLineaMaterialGlobal) = IDOperacionMaterial Select row).ToList

                If Not filas Is Nothing AndAlso filas.Count > 0 Then
                    Return True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Sets CantidadBruto to Cantidad plus Merma, with empty cells adding nothing. It writes only
    ''' when the value differs, so an unchanged total causes no cell edit. For example, Cantidad 10
    ''' and an empty Merma give 10.
    ''' </summary>
    Protected Overridable Sub SetCantidadBruto(ByVal grid As Grid)
        Dim newCantidadBruto As Double = 0

        If Length(grid.GetValue("Cantidad")) > 0 Then newCantidadBruto += grid.GetValue("Cantidad")
        If Length(grid.GetValue("Merma")) > 0 Then newCantidadBruto += grid.GetValue("Merma")

        If Nz(grid.GetValue("CantidadBruto"), 0) <> newCantidadBruto Then grid.SetValue("CantidadBruto", newCantidadBruto)

    End Sub

    ''' <summary>
    ''' Mirrors mLotesVino_ReturningData for the global material grid. Unlike that version, new rows
    ''' get no NOperacion value and no NDesdePrecinta/NHastaPrecinta values.
    ''' </summary>
    Protected Overridable Sub mLotesGlobal_ReturningData(ByVal sender As System.Object, ByVal e As ReturningLoteDataEventArgs) Handles mLotes.ReturningData
        Dim lote As String = Nothing
        Dim ubicacion As String = Nothing

        If e.DialogResult = Windows.Forms.DialogResult.OK Then
            If Not mFormularioPadre Is Nothing AndAlso mFormularioPadre.RecordsState = RecordsState.DataChanged Then
                mFormularioPadre.RecordsState = RecordsState.Modified
            End If

            If Not DirectCast(e.Lote, DesgloseBase).StockData Is Nothing Then

                ' The id is read once, so every rebuilt row links to the same line even if the
                ' grid selection moves during the loop.
                Dim IDMaterial As Guid = GrdOperacionMaterial.GetValue(FieldIDLineaMaterialGlobal)

                Dim filtro As Filter
                Dim filas() As DataRow

                filtro = New Filter
                filtro.Add(FieldIDLineaMaterialGlobal, IDMaterial)

                filas = Me.mdtLotesMaterial.Select(filtro.Compose(New AdoFilterComposer))

                For Each linea As DataRow In filas
                    linea.Delete()
                Next

                Dim multiLote As Boolean = False
                Dim numLotes As Integer = 0

                For Each datoStock As StockData In DirectCast(e.Lote, DesgloseBase).StockData
                    If datoStock.Cantidad <> 0 Then

                        Dim filaLote As DataRow = mdtLotesMaterial.NewRow

                        filaLote(FieldIDLineaMaterialGlobalLote) = Guid.NewGuid
                        filaLote(FieldIDLineaMaterialGlobal) = IDMaterial

                        filaLote("Lote") = datoStock.Lote
                        filaLote("Ubicacion") = datoStock.Ubicacion

                        filaLote("Cantidad") = datoStock.Cantidad

                        Select Case Me.ClaseOperacion
                            Case BdgClaseOperacion.OperacionReal
                                filaLote("SeriePrecinta") = datoStock.PrecintaNSerie
                                filaLote("NDesde") = datoStock.PrecintaUtilizadaDesde
                                filaLote("NHasta") = datoStock.PrecintaUtilizadaHasta
                        End Select

                        mdtLotesMaterial.Rows.Add(filaLote.ItemArray)

                        ' Repeats the parent-state promotion for each added row. After the first
                        ' row the state is Modified, so later checks change nothing.
                        If Not mFormularioPadre Is Nothing AndAlso mFormularioPadre.RecordsState = RecordsState.DataChanged Then
                            mFormularioPadre.RecordsState = RecordsState.Modified
                        End If

                        If Length(lote) = 0 Then
                            lote = datoStock.Lote
                            ubicacion = datoStock.Ubicacion
                        Else
                            multiLote = True
                        End If
                        numLotes += 1
                    End If
                Next

                If Not multiLote Then
                    GrdOperacionMaterial.Value("NumLotes") = numLotes
                    GrdOperacionMaterial.Value("Lote") = lote
                    GrdOperacionMaterial.Value("Ubicacion") = ubicacion
                End If

            End If

        ElseIf e.DialogResult = Windows.Forms.DialogResult.Cancel Then

            ' Cancel path: resolves the grid's lot and recalculates with Cantidad plus Merma, as
            ' in the wine-material handler.
            Dim IDMaterial As Guid = GrdOperacionMaterial.GetValue(FieldIDLineaMaterialGlobal)
            If Length(Me.GrdOperacionMaterial.Value("Lote")) > 0 Then

                ' Introduzco la cantidad que me ha quedado en la pantalla Desglose Operacion Vino Material
                Dim loteDesglose As String

                loteDesglose = GetLoteDesdeIDLote(CStr(Me.GrdOperacionMaterial.Value("Lote") & String.Empty), _
                                           CStr(Me.GrdOperacionMaterial.Value("IDArticulo") & String.Empty), CStr(Me.GrdOperacionMaterial.Value("IDAlmacen") & String.Empty), CStr(Me.GrdOperacionMaterial.Value("Ubicacion") & String.Empty))

                If Length(loteDesglose) > 0 Then

                    RecalcularQMaterialLotes(Nz(Me.GrdOperacionMaterial.Value("Cantidad"), 0) + Nz(Me.GrdOperacionMaterial.Value("Merma"), 0), _
                                            IDMaterial, _
                                            loteDesglose & String.Empty, _
                                            Me.GrdOperacionMaterial.Value("Ubicacion") & String.Empty, _
                                            Me.GrdOperacionMaterial.Value("IDArticulo"), _
                                            Me.GrdOperacionMaterial.Value("IDAlmacen"), _
                                            Me.GrdOperacionMaterial, _
                                            False, loteDesglose, Me.GrdOperacionMaterial.Value("Ubicacion"))


                End If
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Empty overridable hook; the base class initializes nothing here.
    ''' </summary>
    Protected Overridable Sub InitializeLotesMaterialData()


    End Sub

    ''' <summary>
    ''' Saves the splitter sizes when the control is disposed.
    ''' </summary>
    Protected Overridable Sub BdgCtrlOperacion_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        SaveSizeSplits()
    End Sub

    ''' <summary>
    ''' Skipped in the designer. The order matters: enums and ERP data load first,
    ''' ConfigurarControlPorTipoOperacion runs last, and LoadERPData depends on mClaseOperacion
    ''' already being set.
    ''' </summary>
    Protected Overridable Sub BdgControlOperacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadERPData()
            LoadParams()
            LoadGridActions()
            LoadProviderNeededData()
            ConfigurarControlPorTipoOperacion()
        End If
    End Sub

    ''' <summary>
    ''' Resets a Confirmar or EditarPrev flag that is True in the parent's params. Because of
    ''' ElseIf, only one of the two is reset per load, and Confirmar is checked first.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        If Not mFormularioPadre Is Nothing Then
            Dim params As Collections.Hashtable = CType(mFormularioPadre.Params, Collections.Hashtable)
            If Not params Is Nothing AndAlso TypeOf params Is Collections.Hashtable Then
                If params.ContainsKey("Confirmar") AndAlso params.Item("Confirmar") Then
                    params.Item("Confirmar") = False
                ElseIf params.ContainsKey("EditarPrev") AndAlso params.Item("EditarPrev") Then
                    params.Item("EditarPrev") = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The litre unit is loaded for both classes of operation; the rest depends on mClaseOperacion.
    ''' Any other value loads nothing further.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        If Not Me.DesignMode Then
            Dim bdgp As New BdgParametro()
            mstrUDMedidaLitros = bdgp.UnidadesCampoLitros()

            Select Case Me.mClaseOperacion
                Case BdgClaseOperacion.OperacionPrevista
                    LoadERPDataPrevistas()
                Case BdgClaseOperacion.OperacionReal
                    LoadERPDataReales()

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Empty hook; planned operations need no extra parameters here.
    ''' </summary>
    Protected Overridable Sub LoadERPDataPrevistas()

    End Sub

    ''' <summary>
    ''' Warning-on-losses and default-hour parameters are loaded for real operations only.
    ''' </summary>
    Protected Overridable Sub LoadERPDataReales()
        Dim bdgp As New BdgParametro()
        Dim p As New Cyrinex.Expertis.Business.General.Parametro

        mBlnAvisoMermas = bdgp.AvisoMermas()

        mStrHoraPred = p.HoraPred()

    End Sub

    ''' <summary>
    ''' Fills the UDTiempo value lists of both centre grids and both factor combos. The state combo
    ''' is bound only for planned operations.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        EnumData.PopulateValueList("enumstdUdTiempo", Me.GrdOperacionCentro.Columns("UDTiempo"))

        EnumData.PopulateValueList("enumstdUdTiempo", Me.GrdOperacionVinoCentro.Columns("UDTiempo"))

        Me.CmbFactor.DataSource = New EnumData("enumFactor")
        Me.CmbFactorGlobal.DataSource = New EnumData("enumFactor")

        Select Case Me.ClaseOperacion
            Case BdgClaseOperacion.OperacionPrevista
                Me.cbxEstado.DataSource = EnumData.EnumView("BdgEstadoOperacionPlan")
        End Select

    End Sub

End Class
