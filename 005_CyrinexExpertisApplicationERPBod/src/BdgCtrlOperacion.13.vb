' Loads a proposed operation into the control and keeps the header and its grids in step with
' business rules, with case-insensitive text comparison throughout. MostrarPropuesta binds the
' header row and every grid from one proposal result. While it runs, mLoadGotoRecord is set so
' that CallBusinessRulesCab and CallBusinessRulesEntidad return at once, and the delete handler is
' detached until loading ends. Lot tables either get one-shot change handlers or are replayed
' through RecalcularQMaterialLotes, depending on GotoRecord. The remaining members extract a lot
' code from a composite lot ID, load grid defaults on focus, and open the movement query and
' production order forms.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Global

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rebinding every grid here must not fire delete handling, so the delete handler is removed
    ''' first and only re-added as the very last step, after totals and positioning are done.
    ''' </summary>
    Protected Overridable Sub MostrarPropuesta(ByVal data As DataPrcPropuestaOperacionResult, Optional ByVal GotoRecord As Boolean = False)

        Me.RemoveDeleteHandler()

        ' mLoadGotoRecord stays True until everything is bound, which makes both CallBusinessRules
        ' methods exit early while grids and fields are filled programmatically.
        Me.mGotoRecord = GotoRecord
        Me.mLoadGotoRecord = GotoRecord

        ' The header is replaced only when the proposal has exactly one header row; with none or
        ' several, the previous CurrentData stays in place.
        If Not data.OperacionCabecera Is Nothing AndAlso data.OperacionCabecera.Rows.Count = 1 Then
            Me.CurrentData = data.OperacionCabecera
        End If
        Me.AdvIDTipoOperacion.Value = Me.CurrentRow.Item("IDTipoOperacion")
        ' The validating handler is called directly with Nothing for its arguments, which works
        ' because it never reads e; this runs the production order check and the enabling by
        ' operation type and flags.
        Me.AdvIDTipoOperacion_Validating(AdvIDTipoOperacion, Nothing)

        'Complementaria
        Select Case Me.mClaseOperacion
            ' The label shows the paired operation number: a plan shows its own NOperacion, a real
            ' operation shows the plan it came from. Concatenating String.Empty turns a DBNull
            ' into an empty label.
            Case BdgClaseOperacion.Plan
                Me.ulblOperacionComplementaria.Text = Me.CurrentRow.Item("NOperacion") & String.Empty
            Case BdgClaseOperacion.Real
                Me.ulblOperacionComplementaria.Text = Me.CurrentRow.Item("NOperacionPlan") & String.Empty
        End Select

        'Si el Row está capado posiblemente no tendrá la columna IDOrden
        If Me.CurrentRow.Table.Columns.Contains("IDOrden") Then
            Me.AdvIDOrden.Value = Me.CurrentRow("IDOrden")
        End If

        Me.GrdOperacionOrigen.DataSource = data.OperacionVinoOrigen
        Me.GrdOperacionDestino.DataSource = data.OperacionVinoDestino
        Me.GrdOperacionCentro.DataSource = data.OperacionCentro
        Me.GrdOperacionMaterial.DataSource = data.OperacionMaterial
        ' With GotoRecord the lot table is kept as is and watched for edits. Otherwise each lot
        ' row is re-applied to the material grid, so quantities per line are rebuilt from the
        ' lots.
        If GotoRecord Then
            mdtLotesMaterial = data.OperacionMaterialLotes
            If Not mdtLotesMaterial Is Nothing Then
                ' RowChanged and RowDeleted share one handler, and the first event detaches both,
                ' so the notification fires only once per load.
                AddHandler mdtLotesMaterial.RowChanged, AddressOf LotesMaterialModificadoHandler
                AddHandler mdtLotesMaterial.RowDeleted, AddressOf LotesMaterialModificadoHandler
            End If
        ElseIf Not data.OperacionMaterialLotes Is Nothing AndAlso data.OperacionMaterialLotes.Rows.Count > 0 Then
            For Each dr As DataRow In data.OperacionMaterialLotes.Rows
                ' Global material lots are matched by FieldIDLineaMaterialGlobal; the CType to
                ' Guid fails if that column holds DBNull.
                Me.RecalcularQMaterialLotes(dr("Cantidad"), CType(dr(Me.FieldIDLineaMaterialGlobal), Guid), dr("Lote"), dr("Ubicacion"), dr("IDArticulo"), dr("IDAlmacen"), Me.GrdOperacionMaterial, False, Nothing, Nothing)
            Next
        End If

        Me.GrdOperacionMOD.DataSource = data.OperacionMOD
        Me.GrdOperacionVarios.DataSource = data.OperacionVarios

        Me.GrdOperacionVinoMaterial.DataSource = data.OperacionVinoMaterial
        ' The data object is only updated when both it and the grid source exist, so a proposal
        ' without this table leaves the previous data in place.
        If Not Me.mndVinoMaterial Is Nothing AndAlso Not Me.GrdOperacionVinoMaterial.DataSource Is Nothing Then
            Me.mndVinoMaterial.Data = Me.GrdOperacionVinoMaterial.DataSource()
        End If
        If GotoRecord Then
            mdtLotesVinoMaterial = data.OperacionVinoMaterialLotes
            If Not mdtLotesVinoMaterial Is Nothing Then
                AddHandler mdtLotesVinoMaterial.RowChanged, AddressOf LotesVinoMaterialModificadoHandler
                AddHandler mdtLotesVinoMaterial.RowDeleted, AddressOf LotesVinoMaterialModificadoHandler
            End If
        ElseIf Not data.OperacionVinoMaterialLotes Is Nothing AndAlso data.OperacionVinoMaterialLotes.Rows.Count > 0 Then
            For Each dr As DataRow In data.OperacionVinoMaterialLotes.Rows
                ' Wine material lots use FieldIDLineaMaterialLineas instead of the global line
                ' field, and they target the wine material grid.
                Me.RecalcularQMaterialLotes(dr("Cantidad"), CType(dr(Me.FieldIDLineaMaterialLineas), Guid), dr("Lote"), dr("Ubicacion"), dr("IDArticulo"), dr("IDAlmacen"), Me.GrdOperacionVinoMaterial, False, Nothing, Nothing)
            Next
        End If

        Me.GrdOperacionVinoCentro.DataSource = data.OperacionVinoCentro
        If Not Me.mndVinoCentro Is Nothing AndAlso Not Me.GrdOperacionVinoCentro.DataSource Is Nothing Then
            Me.mndVinoCentro.Data = Me.GrdOperacionVinoCentro.DataSource()
        End If

        Me.GrdOperacionVinoMOD.DataSource = data.OperacionVinoMOD
        If Not Me.mndVinoMOD Is Nothing AndAlso Not Me.GrdOperacionVinoMOD.DataSource Is Nothing Then
            Me.mndVinoMOD.Data = Me.GrdOperacionVinoMOD.DataSource()
        End If

        Me.GrdOperacionVinoVarios.DataSource = data.OperacionVinoVarios
        If Not Me.mndVinoVarios Is Nothing AndAlso Not Me.GrdOperacionVinoVarios.DataSource Is Nothing Then
            Me.mndVinoVarios.Data = Me.GrdOperacionVinoVarios.DataSource()
        End If

        ' Analysis data exists only for real operations; for a plan, mdtVinoAnalisis and the
        ' analysis grid keep whatever they held before.
        Select Case Me.ClaseOperacion
            Case BdgClaseOperacion.Real
                Me.mdtVinoAnalisis = data.OperacionVinoAnalisis
                If Not Me.mndVinoAnalisis Is Nothing AndAlso Not Me.mdtVinoAnalisis Is Nothing Then
                    Me.mndVinoAnalisis.Data = Me.mdtVinoAnalisis
                End If
                Me.GrdOperacionVinoAnalisis.DataSource = data.OperacionVinoAnalisisVariable
                If Not Me.mndVinoAnalisisVariable Is Nothing AndAlso Not Me.GrdOperacionVinoAnalisis.DataSource Is Nothing Then
                    Me.mndVinoAnalisisVariable.Data = Me.GrdOperacionVinoAnalisis.DataSource()
                End If
        End Select

        Me.GrdOperacionOrigen.Columns("IDArticulo").SelectableCells = Janus.Windows.GridEX.SelectableCells.AllRows
        Me.GrdOperacionOrigen.Columns("IDDeposito").SelectableCells = Janus.Windows.GridEX.SelectableCells.AllRows

        ' Reset before enabling controls and totalling, so business rules apply again to anything
        ' triggered from here on.
        Me.mLoadGotoRecord = False

        Me.HabilitarControles()

        'Calcular Cantidades Totales
        Me.CalcularTotales()

        Me.PosicionarPrimeraLinea()

        ' Calling SelectionChanged by hand syncs whatever depends on the selected destination line
        ' with the row just positioned.
        Me.GrdOperacionDestino_SelectionChanged(Me.GrdOperacionDestino, Nothing)

        Me.AddDeleteHandler()

    End Sub

    ''' <summary>
    ''' The base version only detaches both lot handlers; a derived control can override it to react
    ''' to the first edit of a wine material lot.
    ''' </summary>
    Protected Overridable Sub LotesVinoMaterialModificado()
        If mdtLotesVinoMaterial IsNot Nothing Then
            RemoveHandler mdtLotesVinoMaterial.RowChanged, AddressOf LotesVinoMaterialModificadoHandler
            RemoveHandler mdtLotesVinoMaterial.RowDeleted, AddressOf LotesVinoMaterialModificadoHandler
        End If
    End Sub

    ''' <summary>
    ''' Same one-shot detach as the wine variant, but for the global material lot table attached in
    ''' MostrarPropuesta.
    ''' </summary>
    Protected Overridable Sub LotesMaterialModificado()
        If mdtLotesMaterial IsNot Nothing Then
            RemoveHandler mdtLotesMaterial.RowChanged, AddressOf LotesMaterialModificadoHandler
            RemoveHandler mdtLotesMaterial.RowDeleted, AddressOf LotesMaterialModificadoHandler
        End If
    End Sub

    Private Sub LotesVinoMaterialModificadoHandler(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        Me.LotesVinoMaterialModificado()
    End Sub

    Private Sub LotesMaterialModificadoHandler(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        Me.LotesMaterialModificado()
    End Sub

    Protected Overridable Sub PosicionarPrimeraLinea()
        PosicionarPrimeraLineaGrid(GrdOperacionMaterial)
        PosicionarPrimeraLineaGrid(GrdOperacionMOD)
        PosicionarPrimeraLineaGrid(GrdOperacionCentro)
        PosicionarPrimeraLineaGrid(GrdOperacionVarios)
        PosicionarPrimeraLineaGrid(GrdOperacionVinoMaterial)
        PosicionarPrimeraLineaGrid(GrdOperacionVinoMOD)
        PosicionarPrimeraLineaGrid(GrdOperacionVinoCentro)
        PosicionarPrimeraLineaGrid(GrdOperacionVinoVarios)
        PosicionarPrimeraLineaGrid(Me.GrdOperacionVinoAnalisis)
    End Sub

    Protected Overridable Sub PosicionarPrimeraLineaGrid(ByVal g As Grid)
        ' A grid moves to row 0 only when it has a data source, GridWithRegs accepts it and it has
        ' rows; empty or unbound grids are left alone.
        If Not g.DataSource Is Nothing AndAlso GridWithRegs(g) AndAlso g.RowCount > 0 Then
            g.Row = 0
        End If
    End Sub

    Protected Overridable Sub ClearRepartoGrupoMOD()
        ' Only real operations carry the MOD distribution fields, so a plan returns without
        ' touching them; both the line and the global set are cleared.
        If Me.ClaseOperacion <> BdgClaseOperacion.Real Then Exit Sub

        Me.AdvIDGrupo.Text = String.Empty
        Me.AdvIDHora.Text = String.Empty
        Me.NtbCantidad.Value = 0
        Me.CmbFactor.Value = DBNull.Value

        Me.AdvIDGrupoGlobal.Text = String.Empty
        Me.AdvIDHoraGlobal.Text = String.Empty
        Me.NtbCantidadGlobal.Value = 0
        Me.CmbFactorGlobal.Value = DBNull.Value
    End Sub

    Protected Overridable Sub AdvIDTipoOperacion_Validating(ByVal sender As Object, _
ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDTipoOperacion.Validating

        ' The production order check runs before enabling, and focus goes to AdvIDOrden only if
        ' the enabling steps left it enabled.
        Me.ComprobarOF()

        Me.HabilitarControlesPorTipoOperacion()

        Me.HabilitarControlesPorMarcas()

        If Me.AdvIDOrden.Enabled Then
            Me.AdvIDOrden.Focus()
        End If

    End Sub

    Protected Overridable Sub CallBusinessRulesCab(ByVal ColumnName As String)
        'si estamos posicionando de forma automática luego salimos
        If mLoadGotoRecord Then
            Exit Sub
        End If

        ' Rules run only when the control has no parent form and has a current row.
        If Me.mFormularioPadre Is Nothing AndAlso Not Me.mCurrentRow Is Nothing Then
            Dim outputData As New BusinessData
            ' The header row is wrapped as the rule input, and the rule's returned data is then
            ' copied back into every column of that same row.
            Dim inputData As New BusinessData(Me.mCurrentRow)
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Plan
                    Dim bEntity As New Business.Negocio.BdgOperacionPlan
                    inputData = bEntity.ApplyBusinessRule(ColumnName, Me.mCurrentRow(ColumnName), inputData, outputData)
                Case BdgClaseOperacion.Real
                    Dim bEntity As New Business.Bodega.BdgOperacion
                    inputData = bEntity.ApplyBusinessRule(ColumnName, Me.mCurrentRow(ColumnName), inputData, outputData)
            End Select

            Dim col As DataColumn
            For Each col In Me.mCurrentRow.Table.Columns
                Me.mCurrentRow(col.ColumnName) = inputData(col.ColumnName)
            Next

            ' When the rule returns global imputation tables, the matching grids are rebound to
            ' them; absent keys leave the grids unchanged.
            If inputData.ContainsKey("DTImputacionMaterialGlobal") Then Me.GrdOperacionMaterial.DataSource = inputData("DTImputacionMaterialGlobal")
            If inputData.ContainsKey("DTImputacionCentroGlobal") Then Me.GrdOperacionCentro.DataSource = inputData("DTImputacionCentroGlobal")
            If inputData.ContainsKey("DTImputacionMODGlobal") Then Me.GrdOperacionMOD.DataSource = inputData("DTImputacionMODGlobal")
            If inputData.ContainsKey("DTImputacionVariosGlobal") Then Me.GrdOperacionVarios.DataSource = inputData("DTImputacionVariosGlobal")

            ' The global imputation checkboxes are refreshed only after a change of operation
            ' type, with a null value read as unchecked.
            Select Case ColumnName
                Case "IDTipoOperacion"
                    Me.ChkImputacionMaterial.Checked = Nz(inputData(Me.FieldChkImputacionGlobalMaterial), False)
                    Me.ChkImputacionMOD.Checked = Nz(inputData(Me.FieldChkImputacionGlobalMOD), False)
                    Me.ChkImputacionCentro.Checked = Nz(inputData(Me.FieldChkImputacionGlobalCentro), False)
                    Me.ChkImputacionVarios.Checked = Nz(inputData(Me.FieldChkImputacionGlobalVarios), False)
            End Select

        End If
    End Sub

    Protected Overridable Sub CallBusinessRulesEntidad(ByVal ColumnName As String, ByVal EntityName As String, ByRef Row As DataRow, ByVal NewValue As Object)
        If Me.mLoadGotoRecord Then Exit Sub

        If Me.mFormularioPadre Is Nothing AndAlso Not Me.mCurrentRow Is Nothing Then
            Dim bdData As New Engine.BusinessData(mCurrentRow)
            Select Case EntityName
                ' For a wine line marked as destination, the origin grid's data is handed to the
                ' rule under OperacionVinoOrigenes, so destination rules can see the origins.
                Case OPERACION_PREVISTA.OperacionVino, OPERACION_REAL.OperacionVino
                    If Nz(Row("Destino"), False) Then
                        bdData("OperacionVinoOrigenes") = GrdOperacionOrigen.DataSource
                    End If
            End Select
            Dim inputData As New Engine.BusinessData(Row)
            Dim drule As New Business.Bodega.BdgGeneral.DataBRule(inputData, bdData, EntityName, ColumnName, NewValue)
            ' The general rule runs through ExpertisApp.ExecuteTask, and it receives the entity
            ' name, column and new value together with both the line data and the header data.
            inputData = Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Business.Bodega.BdgGeneral.DataBRule, BusinessData)(AddressOf Business.Bodega.BdgGeneral.ApplyGeneralBRule), drule)
            If Not inputData Is Nothing Then
                Dim col As DataColumn
                For Each col In Row.Table.Columns
                    ' Only non-empty results are written back, so a rule cannot clear a column: if
                    ' it returns an empty Lote, the row keeps its old Lote.
                    If Engine.Global.Length(inputData(col.ColumnName)) > 0 Then
                        Row(col.ColumnName) = inputData(col.ColumnName)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the wine material and global material grids; before a Lote edit is committed, it
    ''' stores the plain previous lot and its location. sender is late-bound.
    ''' </summary>
    Protected Overridable Sub GrdOperacionVinoMaterial_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdOperacionVinoMaterial.UpdatingCell, GrdOperacionMaterial.UpdatingCell

        Select Case e.Column.Key

            Case "Lote"
                'Lote anterior
                mLoteAnterior = Me.GetLoteDesdeIDLote(e.InitialValue & String.Empty, sender.Value("IDArticulo") & String.Empty, sender.Value("IDAlmacen") & String.Empty, sender.Value("Ubicacion") & String.Empty)
                mUbicacionAnterior = sender.Value("Ubicacion") & String.Empty

        End Select

    End Sub

    ''' <summary>
    ''' The lot ID may be built as article, warehouse, lot and location run together. For example,
    ''' IDArticulo "A1", IDAlmacen "W2", Ubicacion "U9" and IDLote "A1W2L100U9" give pos 4, inicio 8
    ''' and tam 4, so the result is "L100".
    ''' </summary>
    Protected Overridable Function GetLoteDesdeIDLote(ByVal IDLote As String, ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Ubicacion As String) As String
        Dim AlmacenArticulo As String = IDArticulo & IDAlmacen

        Dim mLote As String
        ' InStr returns 0 when article and warehouse do not appear, case-insensitively, and the ID
        ' is then taken as the plain lot.
        If InStr(IDLote, AlmacenArticulo, CompareMethod.Text) <= 0 Then
            mLote = IDLote & String.Empty
        Else
            Dim pos As Integer = Engine.Global.Length(AlmacenArticulo)
            Dim inicio As Integer = Engine.Global.Length(IDLote) - Engine.Global.Length(Ubicacion)
            Dim tam As Integer = inicio - pos
            ' When tam is zero or negative, mLote stays Nothing, and the next line falls back to
            ' the full IDLote.
            If tam > 0 Then mLote = IDLote.Substring(pos, tam)
            If Engine.Global.Length(mLote) = 0 Then mLote = IDLote & String.Empty
        End If

        Return mLote & String.Empty
    End Function

    Protected Overridable Sub GridsImputacionesVino_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
 GrdOperacionVinoVarios.GotFocus, GrdOperacionVinoMaterial.GotFocus, GrdOperacionVinoMOD.GotFocus, GrdOperacionVinoCentro.GotFocus

        ' Default values are reloaded every time any of the four wine imputation grids gains
        ' focus.
        LoadGridDefaultValuesImputacionesVino()

    End Sub

    Public Overridable Sub AccionVerMovimientos()
        If Me.CurrentRow Is Nothing Then Exit Sub

        Dim Htbl As New Hashtable
        Htbl.Add("Documento", Me.CurrentRow("NOperacion"))

        Dim frm As String = "CONSMOV"
        ' Closing an open CONSMOV first makes it reopen filtered by this operation's number rather
        ' than keeping its earlier filter.
        If ExpertisApp.IsFormOpen(frm) Then ExpertisApp.CloseForm(frm)
        ExpertisApp.OpenForm(frm, , Htbl)
    End Sub

    Public Overridable Sub AccionVerOrdenFabricacionDeCabecera()
        If Me.CurrentRow Is Nothing Then Exit Sub

        If Me.CurrentRow.Table.Columns.Contains("IDOrden") Then
            ' A null IDOrden becomes 0, so the order is opened only for a positive ID, and only
            ' when the header row has the column at all.
            Dim idOrden As Integer = Nz(Me.CurrentRow("IDOrden"), 0)

            If idOrden > 0 Then
                Me.AbrirOrdenFabricacion(idOrden)
            End If
        End If
    End Sub

    Protected Overridable Sub GuardarDatos()

    End Sub


End Class
