' Sets up how a source table is migrated. Picking a table looks up its entity and loads its field
' list into a grid. That list also feeds a child-table combo and two relation-field combos. The
' table combo's Validating handler does this loading, and it runs again after each navigation so
' the grid and combos follow the current record. On the default-value cell, the grid offers a
' search on the field's related table and writes the chosen value back. A toolbar action opens a
' dialog for adding fields and requeries when it returns OK.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.ImportacionDatos
Imports Cyrinex.Expertis.Business

Public Class MntoTablasMigracion
    ''' <summary>
    ''' Declared WithEvents so the search form's SelectionChanged reaches
    ''' advSearch_SelectionChanged. Each ellipsis click replaces it with a new instance.
    ''' </summary>
    Private WithEvents advSearch As AdvancedSearch

    Private Sub MntoValoresPredMigrarSaas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where the backend task and enum lookup cannot run.
        If Not Me.DesignMode Then
            Me.cbxTabla.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosSistema.GetTablas, Nothing)
            EnumData.PopulateValueList("enumTipoCampo", Me.GridCampos.Columns("TipoCampo"))

            'Añado la acción Añadir Nuevos Campos
            LoadToolbarActions()
        End If
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Añadir Nuevos Campos", AddressOf Me.AddNuevosCampos, ExpertisApp.GetIcon("column_add.ico", Nothing))

    End Sub

    Private Sub AddNuevosCampos()

        ' With no table selected there is nothing to add fields to, so the action does nothing.
        If Length(Me.cbxTabla.Value) > 0 Then

            Using frmAddCampos As New frmAddCampos
                frmAddCampos.Tabla = CType(Me.cbxTabla.Value, String)
                frmAddCampos.Entidad = Me.txtEntidad.Text
                ' The dialog gets the grid's own DataTable, not a copy.
                frmAddCampos.Campos = CType(Me.GridCampos.DataSource, DataTable)

                If frmAddCampos.ShowDialog = DialogResult.OK Then
                    Me.RequeryData()
                End If
            End Using
        End If
    End Sub

    Private Sub cbxTabla_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxTabla.Validating
        ' Only a new, unsaved record rebuilds the entity name and field list from the chosen
        ' table. An existing record keeps the grid data it already has.
        If CurrentRow IsNot Nothing AndAlso CurrentRow.RowState = DataRowState.Added Then
            If Length(Me.cbxTabla.Value) > 0 Then
                Me.txtEntidad.Text = ExpertisApp.ExecuteTask(Of String, String)(AddressOf MigracionDatos.FindEntity, CType(Me.cbxTabla.Value, String))
                Dim dataGet As New CamposTablasImportacionDatos.DataGetCampos(CType(Me.cbxTabla.Value, String), Nothing)
                Me.GridCampos.DataSource = ExpertisApp.ExecuteTask(Of CamposTablasImportacionDatos.DataGetCampos, DataTable)(AddressOf CamposTablasImportacionDatos.GetCampos, dataGet)

            End If
        End If

        ' Each relation combo gets its own copy of the field table, so filtering one does not
        ' change the grid or the other combo.
        If Length(Me.cbxTabla.Value) > 0 AndAlso Not Me.GridCampos.DataSource Is Nothing Then
            Me.cbxTablaHija.DataSource = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf DatosSistema.GetTablasHijas, CType(Me.cbxTabla.Value, String))
            Me.cbxCampoRelacion1.DataSource = Me.GridCampos.DataSource.Copy
            Me.cbxCampoRelacion2.DataSource = Me.GridCampos.DataSource.Copy
            FiltrarCamposRelacion()
        End If

    End Sub

    Private Sub FiltrarCamposRelacion()
        Dim filtroTabla As String = Nothing
        If Length(Me.cbxTabla.Value) > 0 Then
            ' For a selected table Articulo, the filter becomes Tabla = 'Articulo'. With no table
            ' the filter stays Nothing and every row shows.
            filtroTabla = "Tabla = '" & Me.cbxTabla.Value & "'"
        End If
        CType(Me.cbxCampoRelacion1.DataSource, DataTable).DefaultView.RowFilter = Nothing
        CType(Me.cbxCampoRelacion1.DataSource, DataTable).DefaultView.RowFilter = filtroTabla
        CType(Me.cbxCampoRelacion2.DataSource, DataTable).DefaultView.RowFilter = Nothing
        CType(Me.cbxCampoRelacion2.DataSource, DataTable).DefaultView.RowFilter = filtroTabla
    End Sub

    Private Sub GridCampos_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridCampos.ColumnButtonClick

        With Me.GridCampos
            Select Case e.Column.Key
                Case "ValorPred"
                    ' Length is used as a Boolean here, so any non-empty TablaRel counts as true.
                    ' Fields without a related table open no search.
                    If Length(.GetValue("TablaRel")) Then
                        Me.advSearch = New AdvancedSearch
                        ' The search opens on the related table's entity, not on the table being
                        ' migrated.
                        Me.advSearch.EntityName = ExpertisApp.ExecuteTask(Of String, String)(AddressOf MigracionDatos.FindEntity, CStr(.GetValue("TablaRel")))
                        Me.advSearch.Open()
                    End If
            End Select
        End With
    End Sub

    Private Sub gridCampos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridCampos.EditingCell
        With Me.GridCampos
            ' The button style applies to the whole column, so it is reset on every edit to match
            ' the row being edited.
            If e.Column.Key = "ValorPred" Then
                If Length(.GetValue("TablaRel")) Then
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                Else
                    .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                End If
            End If


        End With
    End Sub

    Private Sub GridCampos_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridCampos.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' A primary-key field gets the key style even if it also rejects nulls. Fields that
            ' are neither keep the default style.
            If CBool(e.Row.Cells("EsPK").Value) Then
                e.Row.RowStyle = Me.GridCampos.FormatStyles("EsPKFormatStyle")
            ElseIf Not e.Row.Cells("AceptaNulls").Value Then
                e.Row.RowStyle = Me.GridCampos.FormatStyles("EsObligatorioFormatStyle")
            End If
        End If
    End Sub

    Private Sub advSearch_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advSearch.SelectionChanged
        If Not (e.Selected Is Nothing) AndAlso e.Selected.Rows.Count > 0 Then

            ' CampoRel names which column of the first selected row becomes the default value. For
            ' example, CampoRel IDArticulo copies that row's IDArticulo into ValorPred.
            Dim orgVal As String = Me.GridCampos.GetValue("CampoRel")
            Me.GridCampos.SetValue("ValorPred", e.Selected.Rows(0).Item(orgVal))

        End If
    End Sub

    Private Sub MntoTablasMigracion_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' Replays the table validation with a fresh CancelEventArgs whose Cancel is never read,
        ' refreshing the grid and combos for the record just reached.
        cbxTabla_Validating(Me.cbxTabla, New System.ComponentModel.CancelEventArgs)
    End Sub

    Private Sub cbxTablaHija_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTablaHija.Validated
        ' Relation fields only apply with a child table. Without one they are reset to DBNull
        ' before being disabled, so no stale relation remains.
        If Length(Me.cbxTablaHija.Value) > 0 Then
            Me.cbxCampoRelacion1.Enabled = True
            Me.cbxCampoRelacion2.Enabled = True
        Else
            Me.cbxCampoRelacion1.Value = DBNull.Value
            Me.cbxCampoRelacion2.Value = DBNull.Value

            Me.cbxCampoRelacion1.Enabled = False
            Me.cbxCampoRelacion2.Enabled = False
        End If

    End Sub

End Class
