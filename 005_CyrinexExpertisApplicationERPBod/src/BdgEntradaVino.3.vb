' Maintenance form for wine entries, built on SimpleMnto. On load it fills the price-type combo,
' registers toolbar and grid actions, reads the entry analysis ID from parameters, and loads that
' analysis's variables into mdtAV. Record events check the article and quantity before saving,
' block deletion while a lot breakdown exists, and seed a new entry's analysis grid from mdtAV.
' Grid events limit the deposit grid to editing its new row, suggest the quantity still
' unassigned, and highlight analysis values outside their range. Option Compare Text makes the
' string comparisons here case-insensitive, including the Select Case on entity names and column
' keys.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business

Partial Public Class BdgEntradaVino

    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Members"
    ''' <summary>
    ''' Created in code by SettingForm rather than by the designer; WithEvents lets Handles clauses
    ''' bind to whatever instance is assigned.
    ''' </summary>
    Protected WithEvents advContratoLinea As Cyrinex.Expertis.Engine.UI.AdvancedSearch

#Region "Actions"
#End Region

#End Region

#Region "Load"
    Protected Overridable Sub BdgEntradaVino_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The DesignMode guard stops the designer from running parameter and database lookups.
        If Not Me.DesignMode Then
            LoadEnums()
            LoadEnumsVariables()
            LoadFormActions()
            LoadGridActions()
            SettingForm()
            ' LoadERPData must run before LoadAnalisis because it sets mstrIDAnalisis, which
            ' LoadAnalisis reads.
            LoadERPData()
            LoadAnalisis()
        End If
    End Sub

    ''' <summary>Carga parametros de otros módulos</summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadERPData()
        Dim oParametros As New BdgParametro
        mstrIDAnalisis = oParametros.AnalisisEntradaVino
    End Sub

    Protected Overridable Sub LoadAnalisis()
        ' A non-zero length counts as True; with no analysis configured, mdtAV is never filled and
        ' RecordAdded adds no analysis rows.
        If Length(mstrIDAnalisis) Then
            Dim oBE As New Cyrinex.Expertis.Engine.BE.DataEngine
            mdtAV = oBE.Filter("frmBdgAnalisisVariable", New FilterItem("IDAnalisis", FilterOperator.Equal, mstrIDAnalisis, FilterType.String))

            ' The Valor column is ensured so the variable rows copied into the analysis grid carry
            ' a Valor field, which starts empty.
            If Not mdtAV.Columns.Contains("Valor") Then
                mdtAV.Columns.Add("Valor", GetType(String))
            End If
        End If
    End Sub

    Protected Overridable Sub SettingForm()
        Me.advContratoLinea = New AdvancedSearch
        advContratoLinea.EntityName = "BdgContratoLinea"
        advContratoLinea.ViewName = "advBdgContrato"
    End Sub

    Protected Overridable Sub LoadEnums()
        Me.cmbTipoPrecio.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("TipoPrecioContrato")
    End Sub

    Protected Overridable Sub LoadFormActions()
        Me.FormActions.Add(cnABRIR_ALBARAN, New ActionProcedure(AddressOf AccionAbrirAlbaran), ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Me.FormActions.Add(cnABRIR_TRAZABILIDAD, New ActionProcedure(AddressOf AccionAbrirTrazabilidad), ExpertisApp.GetIcon("xConsultaMovim.ico"))
        Me.AddSeparator()
        Me.FormActions.Add(cnVER_MOVIMIENTOS, New ActionProcedure(AddressOf AccionVerMovimientos), ExpertisApp.GetIcon("xConsultaMovim.ico"))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaran()
        ' Acts only when the entry is linked to a delivery note; a null IDAlbaran becomes 0
        ' through Nz and does nothing.
        If CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("IDAlbaran"), 0) <> 0 Then
            Dim Formulario As String = "MALBC"
            ' An open instance is closed first so the form reopens filtered on this note, not left
            ' on its previous filter.
            If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen(Formulario) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm(Formulario)
            End If
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(Formulario, New FilterItem("IDAlbaran", Me.CurrentRow("IDAlbaran")))
        End If
    End Sub

    Protected Overridable Sub AccionAbrirTrazabilidad()
        Dim oParams As New Hashtable
        ' The entry number and the EntradaVino flag tell the traceability query to start from a
        ' wine entry.
        oParams.Add("NEntradaVino", Me.CurrentRow("NEntrada"))
        oParams.Add("EntradaVino", True)

        General.AbrirConsultaTrazabilidad(oParams)
    End Sub

    Protected Overridable Sub AccionVerMovimientos()
        Dim sFormulario As String = "CONSMOV"
        If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen(sFormulario) Then Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm(sFormulario)
        Dim htParameters As New Hashtable
        htParameters.Add("Documento", Me.CurrentRow("NEntrada"))
        ' No filter is passed; the movements form receives the entry number through the Documento
        ' parameter instead.
        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(sFormulario, , htParameters)
    End Sub

    Protected Overridable Sub LoadGridActions()
        ' Deposit and article actions share GridDepositos and read whichever grid row is current
        ' when invoked.
        Me.GridDepositos.Actions.Add(cnABRIR_DEPOSITO, New ActionProcedure(AddressOf AccionAbrirDeposito), ExpertisApp.GetIcon("xConfigFormula.ico"))
        Me.GridDepositos.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf AccionAbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridFincas.Actions.Add(cnABRIR_FINCA, New ActionProcedure(AddressOf AccionAbrirFinca), ExpertisApp.GetIcon("xElementosAmort.ico"))
        Me.GridAnalisis.Actions.Add(cnABRIR_VARIABLE, New ActionProcedure(AddressOf AccionAbrirVariable), ExpertisApp.GetIcon("xPautasProceso.ico"))
    End Sub

    Protected Overridable Sub AccionAbrirDeposito()
        ' Runs only when the current deposit row has an IDDeposito, then opens the deposit form
        ' filtered on it.
        If Length(Me.GridDepositos.GetValue("IDDeposito")) > 0 Then
            Dim sFormulario As String = "MNTODEPT"
            If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen(sFormulario) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm(sFormulario)
            End If
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(sFormulario, New FilterItem("IDDeposito", FilterOperator.Equal, Me.GridDepositos.GetValue("IDDeposito")))
        End If
    End Sub

    Protected Overridable Sub AccionAbrirArticulo()
        If Length(Me.GridDepositos.GetValue("IDArticulo")) > 0 Then
            Dim sFormulario As String = "MARTICULO"
            If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen(sFormulario) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm(sFormulario)
            End If
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(sFormulario, New FilterItem("IDArticulo", FilterOperator.Equal, Me.GridDepositos.GetValue("IDArticulo")))
        End If
    End Sub

    Protected Overridable Sub AccionAbrirFinca()
        If Length(Me.GridFincas.GetValue("CFinca")) > 0 Then
            Dim sFormulario As String = "MNTOFINCA"
            If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen(sFormulario) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm(sFormulario)
            End If
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(sFormulario, New FilterItem("CFinca", FilterOperator.Equal, Me.GridFincas.GetValue("CFinca")))
        End If
    End Sub

    Protected Overridable Sub AccionAbrirVariable()
        If Length(Me.GridAnalisis.GetValue("IDVariable")) > 0 Then
            Dim sFormulario As String = "BDGVAR"
            If Cyrinex.Expertis.Engine.UI.ExpertisApp.IsFormOpen(sFormulario) Then
                Cyrinex.Expertis.Engine.UI.ExpertisApp.CloseForm(sFormulario)
            End If
            Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm(sFormulario, New FilterItem("IDVariable", FilterOperator.Equal, Me.GridAnalisis.GetValue("IDVariable")))
        End If
    End Sub
#End Region

#Region "BusinessCalling"
    ''' <summary>
    ''' Child entities (plots, varieties, analysis, vintages) get the current header row as context,
    ''' so their business logic can read header values.
    ''' </summary>
    Protected Overridable Sub BdgEntradaVino_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        Select Case e.EntityName
            Case "BdgEntradaVinoFinca", "BdgEntradaVinoVariedad", "BdgEntradaVinoAnalisis", "BdgEntradaVinoAnada"
                e.Data.Context = New BusinessData(Me.CurrentRow)
        End Select
    End Sub
#End Region

#Region "RecordActions"
    Protected Overridable Sub BdgEntradaVino_RecordAdding(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordAdding
        ' Moves the cursor to the supplier field when a new entry starts.
        Me.advIDProveedor.Focus()
    End Sub

    Protected Overridable Sub BdgEntradaVino_RecordUpdating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordUpdating
        If Length(advIDArticulo.Value) > 0 Then
            ' Validation runs through ExecuteTask with the article ID; a False result cancels the
            ' save, focuses the article, and skips the quantity checks.
            e.Cancel = Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.ValidarArticuloVino, advIDArticulo.Value)
            If e.Cancel Then
                advIDArticulo.Focus()
                Exit Sub
            End If
        End If

        Dim dblCantidad As Double
        ' A non-numeric or empty quantity leaves dblCantidad at 0, so it falls into the
        ' confirmation branch rather than the error.
        If IsNumeric(Me.nbxCantidad.Value) Then dblCantidad = Me.nbxCantidad.Value
        ' For example, -5 shows the error and cancels; 0 or empty asks whether to continue, and
        ' answering No cancels the save.
        If dblCantidad < 0 Then
            ExpertisApp.GenerateMessage("Cantidad no válida")
            e.Cancel = True
        ElseIf dblCantidad = 0 Then
            If ExpertisApp.GenerateMessage("No ha introducido una cantidad Neta.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = DialogResult.No Then e.Cancel = True
        End If
    End Sub

    Protected Overridable Sub BdgEntradaVino_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles Me.Navigated
        ' Fields are editable only while adding a new record; saved records are shown locked.
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.AddingNew Then
            HabilitarCampos(True)
        Else
            HabilitarCampos(False)
        End If

        ' CurrentRow is Nothing when there is no record, and LoadDefaulValuesDepositos indexes it,
        ' so both calls are guarded.
        If Not CurrentRow Is Nothing Then
            HabilitarCamposPortes()
            LoadDefaulValuesDepositos()
        End If
    End Sub

    Protected Overridable Sub BdgEntradaVino_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordAdded
        If Not mdtAV Is Nothing Then
            ' Each variable row in mdtAV becomes a new row in the analysis grid's table, so a new
            ' entry starts with the configured analysis listed.
            For Each drVar As DataRow In mdtAV.Rows
                Dim drNew As DataRow = CType(Me.GridAnalisis.DataSource, DataTable).NewRow
                ' The row is attached before its fields are set; values are then written onto the
                ' row already in the table.
                CType(Me.GridAnalisis.DataSource, DataTable).Rows.Add(drNew)

                For Each dc As DataColumn In mdtAV.Columns
                    ' Only columns present in both tables are copied; for example, mdtAV columns
                    ' IDVariable, Minimo and Valor fill just those that the grid table also has.
                    If CType(Me.GridAnalisis.DataSource, DataTable).Columns.Contains(dc.ColumnName) Then
                        drNew(dc.ColumnName) = drVar(dc)
                    End If
                Next
            Next
        End If

    End Sub

    Protected Overridable Sub BdgEntradaVino_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordUpdated
        ' After a save the record returns to the locked state used for existing entries.
        HabilitarCampos(False)
    End Sub

    Protected Overridable Sub BdgEntradaVino_RecordDeleting(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordDeleting
        With New AlbaranCompraLote
            ' Deletion is refused if any AlbaranCompraLote row shares this entry's NEntrada; the
            ' lot breakdown must be removed first.
            Dim dtAlbCompraLote As DataTable = .Filter(New FilterItem("NEntrada", FilterOperator.Equal, Me.CurrentRow("NEntrada")))
            If dtAlbCompraLote.Rows.Count > 0 Then
                ExpertisApp.GenerateMessage("Existe desglose de Lotes relacionado con esta Entrada.|Para la borrar la entrada debe borrar el Lote previamente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
                e.Cancel = True
                Exit Sub
            End If
        End With
    End Sub
#End Region

#Region "ControlEvents"

#Region "GridDepositos"
    Protected Overridable Sub GridDepositos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridDepositos.EditingCell
        Select Case e.Column.Key
            ' Row -1 is GridEX's new-record row; Lote can be edited only there and is locked on
            ' existing rows.
            Case "Lote"
                If Not Me.GridDepositos.Row = -1 Then
                    e.Cancel = True
                End If
            ' Deposit, article and wine state are chosen only on the new row; on existing rows the
            ' ellipsis is removed and editing is cancelled.
            Case "IDDeposito", "IDArticulo", "IDEstadoVino"
                If Not Me.GridDepositos.Row = -1 Then
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                End If
            Case "IDBarrica"
                If Me.GridDepositos.Row = -1 Then
                    ' Barrel selection needs the new row, a deposit with a known TipoDeposito, and
                    ' that type being Barrica; any other case hides the button and cancels
                    ' editing.
                    If Length(Me.GridDepositos.GetValue("IDDeposito")) > 0 AndAlso Nz(Me.GridDepositos.GetValue("TipoDeposito"), -1) <> -1 Then
                        If Me.GridDepositos.GetValue("TipoDeposito") = TipoDeposito.Barrica Then
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
                        Else
                            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                            e.Cancel = True
                        End If
                    Else
                        e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                        e.Cancel = True
                    End If
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    e.Cancel = True
                End If
        End Select
    End Sub

    Protected Overridable Sub GridDepositos_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridDepositos.AddingRecord
        ' A missing deposit cancels the add, but the method continues; the later Not e.Cancel
        ' check keeps that cancellation.
        If Length(Me.GridDepositos.GetValue("IDDeposito")) = 0 Then e.Cancel = True
        'Rellenamos el valor len cantidad para la entrada
        Dim dblCantidad As Double
        ' When no quantity was typed, the remainder of the header quantity is suggested.
        If Nz(Me.GridDepositos.GetValue("Cantidad"), 0) = 0 AndAlso Not CType(Me.GridDepositos.DataSource, DataTable) Is Nothing Then
            ' Deleted rows are excluded, since reading fields of a deleted DataRow throws; for
            ' example, header 1000 with rows of 600 and 300 suggests 100.
            Dim dblSum As Double = CType(Me.GridDepositos.DataSource, DataTable).AsEnumerable.Where(Function(dr) dr.RowState <> DataRowState.Deleted).Sum(Function(dr) CDbl(dr("Cantidad")))
            dblCantidad = Nz(Me.nbxCantidad.Value, 0) - dblSum
            ' A remainder of zero or less is not written, so the empty quantity then fails the
            ' check below.
            If dblCantidad > 0 Then Me.GridDepositos.SetValue("Cantidad", dblCantidad)
        End If
        Dim varValue As Object = Me.GridDepositos.GetValue("Cantidad")
        ' The row is accepted only if Cantidad is not null and greater than zero.
        If Not e.Cancel Then e.Cancel = IIf(Not IsDBNull(varValue) AndAlso Not varValue <= 0, False, True)

    End Sub

    Protected Overridable Sub GridDepositos_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridDepositos.GotFocus
        ' Defaults are refreshed on focus as well as on navigation, so header edits made since
        ' navigating (article, lot, state) reach the new deposit row.
        LoadDefaulValuesDepositos()
    End Sub

    Protected Overridable Sub LoadDefaulValuesDepositos()
        ' New deposit rows inherit lot, article, article description and wine state from the
        ' header record.
        Me.GridDepositos.Columns("Lote").DefaultValue = Me.CurrentRow("Lote")
        Me.GridDepositos.Columns("IDArticulo").DefaultValue = Me.CurrentRow("IDArticulo")
        Me.GridDepositos.Columns("DescArticulo").DefaultValue = Me.ulblDescArticulo.Text
        Me.GridDepositos.Columns("IDEstadoVino").DefaultValue = Me.CurrentRow("IDEstadoVino")
    End Sub

#End Region

#Region "GridAnalisis"

    Protected Overridable Sub GridAnalisis_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridAnalisis.EditingCell
        Select Case e.Column.Key
            Case "Valor"
                ' Variables flagged Lista get a dropdown bound to their BdgVariableValor values; a
                ' list with no values and non-list variables fall back to free text.
                If Nz(Me.GridAnalisis.Value("Lista"), False) Then
                    Dim dtDataSource As DataTable = (New BdgVariableValor).Filter(New StringFilterItem("IDVariable", Me.GridAnalisis.Value("IDVariable")))

                    If dtDataSource.Rows.Count > 0 Then
                        CType(Me.GridAnalisis.Columns("Valor").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dtDataSource, Nothing)
                        Me.GridAnalisis.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.DropDownList
                    Else
                        CType(Me.GridAnalisis.Columns("Valor").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(Nothing, Nothing)
                        Me.GridAnalisis.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
                    End If
                Else
                    CType(Me.GridAnalisis.Columns("Valor").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(Nothing, Nothing)
                    Me.GridAnalisis.Columns("Valor").EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
        End Select
    End Sub

    Protected Overridable Sub GridAnalisis_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridAnalisis.FormattingRow
        ' Only rows with TipoVariable 0 are range-checked; rows of other types keep the default
        ' style.
        If CInt(e.Row.Cells("TipoVariable").Value) = 0 Then
            If Not IsNumeric(e.Row.Cells("Valor").Value) Then
                ' A non-numeric value in a row of this type is always highlighted as not fitting.
                e.Row.RowStyle = Me.GridAnalisis.FormatStyles("fmtNotFitValue")
            Else
                Dim dblValor As Double = e.Row.Cells("Valor").Value
                Dim dblMaximo As Double = e.Row.Cells("Maximo").Value
                Dim dblMinimo As Double = e.Row.Cells("Minimo").Value

                ' Equal limits require an exact match: with min = max = 12, a value of 12.5 is
                ' highlighted.
                If dblMaximo = dblMinimo Then
                    If dblValor <> dblMaximo Then e.Row.RowStyle = Me.GridAnalisis.FormatStyles("fmtNotFitValue")
                ElseIf dblValor > dblMaximo Or dblValor < dblMinimo Then
                    e.Row.RowStyle = Me.GridAnalisis.FormatStyles("fmtNotFitValue")
                End If
            End If
        End If
    End Sub

#End Region

#End Region

End Class
