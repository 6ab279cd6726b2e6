' Handles the grid and search events of the company maintenance form, copying values picked in
' advanced searches into the grid row of the active tab. Picking a commercial offer or a budget
' fills the opportunity grid on the "Actividades" or "Oportunidades" tab; a budget's amount is
' recomputed and rounded first. For a category row, DefinirCampoValor builds a Valor search from
' the category's entity; the column button opens it, and a selection must pass the client and
' supplier checks before it is stored. Incident and questionnaire grids get their editors,
' drop-downs and row formats here. Option Compare Text makes the =, <> and Select Case string
' comparisons in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Janus.Data
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Tab
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.DAConsult
Imports Cyrinex.Expertis.Engine.PopUp
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Propiedades "

    ''' <summary>
    ''' Receives offer or budget data when the "Actividades" tab is active.
    ''' </summary>
    Public WithEvents GridOportunidadesActividad As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' Receives offer or budget data when the "Oportunidades" tab is active.
    ''' </summary>
    Public WithEvents GridOportunidades As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' Questionnaire grid whose Valor and CampoEntidad columns get drop-downs or a custom search
    ''' editor below.
    ''' </summary>
    Public WithEvents GridCuestionario As Cyrinex.Expertis.Engine.UI.Grid

#End Region

#Region " Gestión Ofertas comerciales / presupuestos "


#Region " Métodos relacionados con eventos de los Grid's "

    Protected Overridable Sub oSearchOfertaComercial_SelectionChanged(ByVal sender As Object, _
 ByVal e As AdvSearchSelectionChangedEventArgs)

        ' Only the first selected row is used, and only the grid of the active tab is written;
        ' with any other tab selected the selection is ignored.
        Select Case TabEmpresa.SelectedTab.Key
            Case "Actividades"
                GridOportunidadesActividad.SetValue("IDOfertaComercial", oSearchOfertaComercial.SelectedRow.Rows(0).Item("IDOfertaComercial"))
                GridOportunidadesActividad.SetValue("NumOferta", oSearchOfertaComercial.SelectedRow.Rows(0).Item("NumOferta"))
                ' The offer amount is taken from ImpOfertaVentaA as it stands, without the
                ' recalculation done for budgets.
                GridOportunidadesActividad.SetValue("Importe", oSearchOfertaComercial.SelectedRow.Rows(0).Item("ImpOfertaVentaA"))
            Case "Oportunidades"
                GridOportunidades.SetValue("IDOfertaComercial", oSearchOfertaComercial.SelectedRow.Rows(0).Item("IDOfertaComercial"))
                GridOportunidades.SetValue("NumOferta", oSearchOfertaComercial.SelectedRow.Rows(0).Item("NumOferta"))
                GridOportunidades.SetValue("Importe", oSearchOfertaComercial.SelectedRow.Rows(0).Item("ImpOfertaVentaA"))
        End Select

    End Sub

#End Region

#End Region

#Region " Definición de Formatos "
    Protected Overridable Sub oSearchObraPresup_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)
        ' Limits the budget search to budgets of the company shown in the current record.
        e.Filter.Add(New StringFilterItem("IDEmpresa", CurrentRow("IDEmpresa")))
    End Sub
    Protected Overridable Sub oSearchObraPresup_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)
        ' The total is the base amount plus two percentage surcharges, minus a discount that is
        ' always subtracted because of Math.Abs. For example, ImpPresupVentaA 1000,
        ' GastosGenerales 13, BeneficioIndustrial 6 and CoefBaja 10 or -10 give 1000 + 130 + 60 -
        ' 100 = 1090.
        Dim vBenefIndustrial As Double = oSearchObraPresup.SelectedRow.Rows(0).Item("ImpPresupVentaA") * oSearchObraPresup.SelectedRow.Rows(0).Item("GastosGenerales") / 100
        Dim vGastosGenerales As Double = oSearchObraPresup.SelectedRow.Rows(0).Item("ImpPresupVentaA") * oSearchObraPresup.SelectedRow.Rows(0).Item("BeneficioIndustrial") / 100
        Dim vCoefBaja As Double = -oSearchObraPresup.SelectedRow.Rows(0).Item("ImpPresupVentaA") * Math.Abs(oSearchObraPresup.SelectedRow.Rows(0).Item("CoefBaja")) / 100
        Dim vTotal As Double = (oSearchObraPresup.SelectedRow.Rows(0).Item("ImpPresupVentaA") + vBenefIndustrial + vGastosGenerales + vCoefBaja)

        ' Rounds to the number of amount decimals of the currency Moneda.MonedaA returns for
        ' today's date.
        Dim oMon As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Today.Date)
        vTotal = xRound(vTotal, oMon.NDecimalesImporte)

        Select Case TabEmpresa.SelectedTab.Key
            Case "Actividades"
                GridOportunidadesActividad.SetValue("IDPresup", oSearchObraPresup.SelectedRow.Rows(0).Item("IDPresup"))
                GridOportunidadesActividad.SetValue("NumPresup", oSearchObraPresup.SelectedRow.Rows(0).Item("NumPresup"))
                GridOportunidadesActividad.SetValue("RevPresup", oSearchObraPresup.SelectedRow.Rows(0).Item("RevPresup"))
                GridOportunidadesActividad.SetValue("Importe", vTotal)
            Case "Oportunidades"
                GridOportunidades.SetValue("IDPresup", oSearchObraPresup.SelectedRow.Rows(0).Item("IDPresup"))
                GridOportunidades.SetValue("NumPresup", oSearchObraPresup.SelectedRow.Rows(0).Item("NumPresup"))
                GridOportunidades.SetValue("RevPresup", oSearchObraPresup.SelectedRow.Rows(0).Item("RevPresup"))
                GridOportunidades.SetValue("Importe", vTotal)
        End Select

    End Sub
#End Region

#Region " Categorías "
    Protected Overridable Sub GridCategorias_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles GridCategorias.EditingCell
        With GridCategorias
            ' Any row other than -1 is treated as an existing category: its button is hidden and
            ' the edit is cancelled, so only row -1 can be edited and shows the image button.
            If Not .Row = -1 Then
                .Columns("IDCategoriaEmpresa").ButtonStyle = ButtonStyle.NoButton
                e.Cancel = True
            Else
                .Columns("IDCategoriaEmpresa").ButtonStyle = ButtonStyle.Image
            End If
            ' A row with a category gets its Valor editor configured; a row without one loses the
            ' Valor button.
            If Length(.Value("IDCategoriaEmpresa")) > 0 Then
                DefinirCampoValor()
            Else
                .Columns("Valor").ButtonStyle = ButtonStyle.NoButton
            End If
        End With
    End Sub
    'Modificamos el TextBox de visualizar el valor para que pueda seleccionar de una tabla determinada sus datos
    Protected Overridable Sub GridCategorias_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As GridAdvSearchSelectionChangedEventArgs) Handles GridCategorias.AdvSearchSelectionChanged
        With GridCategorias
            Select Case e.Key
                Case "IDCategoriaEmpresa"
                    ' Re-evaluates the Valor editor whenever a new category is picked, so the
                    ' search matches the chosen category.
                    If Length(.Value("IDCategoriaEmpresa")) > 0 Then
                        DefinirCampoValor()
                    Else
                        .Columns("Valor").ButtonStyle = ButtonStyle.NoButton
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Looks up the category and, first of all, hides the Valor button. The ellipsis search is
    ''' restored only if ObligatorioID is true, Entidad is set, and ObtenerDatosEntidad returns a
    ''' table whose first column has a name.
    ''' </summary>
    Protected Overridable Sub DefinirCampoValor()
        Dim [oF] As New Filter
        With GridCategorias
            [oF].Add(New StringFilterItem("IDCategoriaEmpresa", .Value("IDCategoriaEmpresa")))
            Dim dtCat As DataTable = New CategoriaEmpresa().Filter([oF])
            If Not dtCat Is Nothing AndAlso dtCat.Rows.Count > 0 Then
                .Columns("Valor").ButtonStyle = ButtonStyle.NoButton
                If CBool(dtCat.Rows(0)("ObligatorioID")) Then
                    If Length(dtCat.Rows(0)("Entidad")) > 0 Then
                        Dim Enti As String = dtCat.Rows(0)("Entidad")
                        'Cambiamos el control de búsqueda de campos
                        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf CategoriaEmpresa.ObtenerDatosEntidad, Enti)
                        If Not dt Is Nothing Then
                            ' The first column of the entity data is used as the identifier field,
                            ' which is why oSearchValor_SelectionChanged reads column 0 of the
                            ' selected row.
                            Dim CampoID As String = dt.Columns(0).ColumnName
                            If Len(CampoID) > 0 Then
                                'Cambiamos el propio control para la búsqueda
                                .Columns("Valor").ButtonStyle = ButtonStyle.EllipsisButton
                                .Columns("Valor").EditType = EditType.TextBox
                                ' A new search is built on every call and stored in oSearchValor,
                                ' replacing the one that GridCategorias_ColumnButtonClick and the
                                ' AddingRecord check depend on.
                                oSearchValor = New AdvancedSearch()
                                AddHandler oSearchValor.SelectionChanged, AddressOf oSearchValor_SelectionChanged
                                AddHandler oSearchValor.SetPredefinedFilter, AddressOf oSearchValor_SetPredefinedFilter
                                oSearchValor.EntityName = Enti
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    Protected Overridable Sub GridCategorias_ColumnButtonClick(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles GridCategorias.ColumnButtonClick
        Select Case e.Column.Key
            Case "Valor"
                ' The ellipsis button only appears after DefinirCampoValor has assigned
                ' oSearchValor. Refresh runs before Open so the search reflects the current entity
                ' and filter.
                oSearchValor.Refresh()
                oSearchValor.Open()
        End Select
    End Sub
    Protected Overridable Sub oSearchValor_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)
        ' Stays False unless the user declines to replace an existing client or supplier link.
        Dim CancelSelection As Boolean
        With GridCategorias
            ' Takes the first column of the first selected row as the new value.
            Dim NewValor As String = e.Selected.Rows(0)(0)
            'CASO: No se permite que una empresa esté asociada a mas de un cliente.
            If oSearchValor.EntityName = cnENTIDADCLIENTE AndAlso Length(txtIDCliente.Text) > 0 AndAlso NewValor <> txtIDCliente.Text AndAlso _
                ExpertisApp.GenerateMessage("Esta Empresa ya tiene un Cliente asociado. ¿Desea cambiarlo por el Cliente '" & NewValor & "'.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                CancelSelection = True
            End If
            'CASO: No se permite que una empresa esté asociada a mas de un proveedor.
            If oSearchValor.EntityName = cnENTIDADPROVEEDOR AndAlso Length(txtIDProveedor.Text) > 0 AndAlso NewValor <> txtIDProveedor.Text AndAlso _
                ExpertisApp.GenerateMessage("Esta Empresa ya tiene un Proveedor asociado. ¿Desea cambiarlo por el Proveedor '" & NewValor & "'.?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                CancelSelection = True
            End If

            ' Valor is written only when neither question was answered No.
            If Not CancelSelection Then
                .Value("Valor") = NewValor
            End If
        End With
    End Sub
    Protected Overridable Sub oSearchValor_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)
        ' Restricts the value search with an IsNull filter on IDEmpresa.
        e.Filter.Add(New IsNullFilterItem("IDEmpresa", True))
    End Sub
    Protected Overridable Sub GridCategorias_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GridCategorias.AddingRecord
        ' The value is required only when the category made Valor a searchable field; an empty
        ' Valor then cancels the new row and shows a warning.
        If GridCategorias.Columns("Valor").ButtonStyle = ButtonStyle.EllipsisButton AndAlso Length(GridCategorias.Value("Valor")) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El campo Valor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
#End Region

#Region " Búsquedas avanzadas en Grid's "
    Private Sub GridIncidencias_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridIncidencias.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDOperario"
                ' The IDOperario search lists only operators marked as Vendedor. When the
                ' salespeople grid has rows, the filter from GeneraFiltroOperariosVendedores is
                ' added as well.
                e.Filter.Add(New BooleanFilterItem("Vendedor", True))
                If GridVendedores.RowCount > 0 Then
                    e.Filter.Add(GeneraFiltroOperariosVendedores)
                End If
        End Select
    End Sub

#End Region

#Region " Incidencias "


#Region " Métodos relacionados con eventos de los Grid's "

    Protected Overridable Sub GridIncidencias_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridIncidencias.GotFocus
        ' New incidents default to the Abierta state.
        Me.GridIncidencias.Columns("Estado").DefaultValue = XEstadoIncidencia.Abierta
    End Sub

    Protected Overridable Sub GridIncidencias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridIncidencias.Click

        '12.08.07: cambiado OnMouseDown a OnClick para que no se lance el formulario de observaciones
        ' repetidamente, sin pulsar ningún botón.

        With Me.GridIncidencias

            Dim htm As GridArea = .HitTest

            ' Reacts only to clicks on a cell or record area, not on headers or empty space.
            If htm = GridArea.Cell Or htm = GridArea.Record Then
                Dim col As GridEXColumn = .ColumnFromPoint
                If Not IsNothing(col) Then
                    Select Case col.Key
                        Case "Texto"

                            ' Appending String.Empty turns a Null cell into an empty string before
                            ' it goes to the observations form.
                            Dim dsc As String = General.AbrirFormObservaciones(.Value("Texto") & String.Empty, False, col.Caption)

                            ' Writes back only when the text changed, so an untouched row is not
                            ' marked as edited; String.Equals stays case-sensitive despite Option
                            ' Compare Text.
                            If Not String.Equals(.Value("Texto") & String.Empty, dsc & String.Empty) Then _
                                .SetValue("Texto", dsc)

                    End Select
                End If
            End If

        End With
    End Sub

    Protected Overridable Sub GridIncidencias_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridIncidencias.ColumnButtonClick

        With Me.GridIncidencias

            Select Case e.Column.Key
                Case "DescIncidencia"

                    ' Same edit flow as the Texto column, but triggered by the column button
                    ' instead of a click.
                    Dim dsc As String = General.AbrirFormObservaciones(.Value("DescIncidencia") & String.Empty, False, e.Column.Caption)

                    If Not String.Equals(.Value("DescIncidencia") & String.Empty, dsc & String.Empty) Then _
                        .SetValue("DescIncidencia", dsc)

            End Select

        End With

    End Sub

    Protected Overridable Sub GridIncidencias_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridIncidencias.FormattingRow
        If Length(e.Row.Cells("IDClasificacion").Value) > 0 Then
            ' The style name is "FMT" followed by the classification, so IDClasificacion 3 selects
            ' "FMT3". Rows without a classification keep the default style.
            e.Row.Cells("IDCRMIncidencia").FormatStyle = Me.GridIncidencias.FormatStyles.Item("FMT" & e.Row.Cells("IDClasificacion").Value)
            e.Row.Cells("DescCRMIncidencia").FormatStyle = Me.GridIncidencias.FormatStyles.Item("FMT" & e.Row.Cells("IDClasificacion").Value)
        End If
    End Sub

#End Region

#End Region

#Region " Preguntas de Cuestionarios de Oportunidades "

    ''' <summary>
    ''' Shows only the Value and Text columns of the Valor drop-down, with Spanish captions, and
    ''' hides every other column.
    ''' </summary>
    Protected Overridable Sub ConfigColumnsDropDown()

        For Each oGC As GridEXColumn In GridCuestionario.Columns("Valor").DropDown.Columns
            If oGC.Key = "Value" Then
                oGC.Width = 50
                oGC.Caption = "Valor"
            ElseIf oGC.Key = "Text" Then
                oGC.Width = 150
                oGC.Caption = "Texto"
            Else
                oGC.Visible = False
            End If
        Next
    End Sub

    Protected Overridable Sub LoadDropDownEnumerado(ByVal Enumerado As String)
        ' The enum view is converted to a table and bound as the drop-down source, showing Text
        ' and storing Value.
        Dim dtEnum As DataTable = New EnumData(Enumerado).EnumView.ToTable
        Dim oDDowEnum As New GridEXDropDown
        oDDowEnum.SetDataBinding(dtEnum, String.Empty)

        oDDowEnum.DisplayMember = "Text"
        oDDowEnum.ValueMember = "Value"

        ' RetrieveStructure creates the drop-down columns, so ConfigColumnsDropDown must run after
        ' it to find them.
        oDDowEnum.RetrieveStructure()
        Me.GridCuestionario.Columns("Valor").EditType = EditType.DropDownList
        Me.GridCuestionario.Columns("Valor").DropDown = oDDowEnum
        Me.ConfigColumnsDropDown()
    End Sub

    Protected Overridable Sub LoadDropDownEntidad(ByVal Entidad As String)
        ' Field names of the entity come from Parametro.ObtenerCamposEntidad; the same
        ' CampoEntidad column serves as both displayed and stored value.
        Dim dtEntidad As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Parametro.ObtenerCamposEntidad, Entidad)
        Dim oDDowEntidad As New GridEXDropDown
        oDDowEntidad.SetDataBinding(dtEntidad, String.Empty)

        oDDowEntidad.DisplayMember = "CampoEntidad"
        oDDowEntidad.ValueMember = "CampoEntidad"

        oDDowEntidad.RetrieveStructure()
        Me.GridCuestionario.Columns("CampoEntidad").DropDown = oDDowEntidad

        ' Only the CampoEntidad column stays visible in the list.
        For Each oGC As GridEXColumn In GridCuestionario.Columns("CampoEntidad").DropDown.Columns
            If oGC.Key = "CampoEntidad" Then
                oGC.Caption = "Campo Entidad"
                oGC.Width = 200
            Else
                oGC.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns Valor to a plain text column with no button and unregisters its advanced search, if
    ''' one was registered.
    ''' </summary>
    Protected Overridable Sub ClearSearchControl()
        Me.GridCuestionario.Columns("Valor").ColumnType = Janus.Windows.GridEX.ColumnType.Text
        Me.GridCuestionario.Columns("Valor").ButtonStyle = ButtonStyle.NoButton
        If Not Me.GridCuestionario.AdvSearchColumns("Valor") Is Nothing Then _
            Me.GridCuestionario.AdvSearchColumns.Remove(Me.GridCuestionario.AdvSearchColumns("Valor"))
    End Sub

    Protected Overridable Sub GridCuestionario_InitCustomEdit(ByVal sender As Object, ByVal e As InitCustomEditEventArgs)
        Select Case e.Column.Key
            Case "Valor"
                ' A new search editor is built for each edit. Its entity comes from the row's
                ' Entidad, and the field it returns comes from CampoEntidad.
                Dim oSearchCampoEntidad As New Cyrinex.Expertis.Engine.UI.AdvSearch
                oSearchCampoEntidad.EntityName = Me.GridCuestionario.GetValue("Entidad")
                oSearchCampoEntidad.SecondaryDataFields = Me.GridCuestionario.GetValue("CampoEntidad")
                oSearchCampoEntidad.Value = e.Value
                e.EditControl = oSearchCampoEntidad
        End Select
    End Sub

    Protected Overridable Sub GridCuestionario_EndCustomEdit(ByVal sender As Object, ByVal e As EndCustomEditEventArgs)
        Select Case e.Column.Key
            Case "Valor"
                ' Nz turns a Nothing result from the editor into an empty string before it is
                ' stored in the cell.
                e.Value = Nz(DirectCast(e.EditControl, Cyrinex.Expertis.Engine.UI.AdvSearch).Value, String.Empty)
        End Select
    End Sub

#End Region

End Class
