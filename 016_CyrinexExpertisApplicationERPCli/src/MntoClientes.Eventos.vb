Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' The customer's events that the screen's other files leave unhandled: the accounts' codes made
''' from the customer's code and their descriptions, the town search, the block and group options,
''' and the detail grids' new lines, editable cells and the article's quantity scales.
''' </summary>
Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Cuentas contables "
    ''' <summary>
    ''' A double click on an empty account box makes the account from the customer's code and the
    ''' prefix that the parameters give for that kind of account (an account already typed stays).
    ''' </summary>
    Private Sub CuentasContables_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCCliente.DoubleClick, AdvCCECliente.DoubleClick, AdvCCEGestionCobros.DoubleClick, AdvCCAnticipo.DoubleClick, AdvIDCCEfectosCartera.DoubleClick
        Dim adv As Cyrinex.Expertis.Engine.UI.AdvSearch = CType(sender, Cyrinex.Expertis.Engine.UI.AdvSearch)
        If Not mContabilidad OrElse Length(adv.Text) > 0 OrElse Length(fwiIDCliente.Text) = 0 Then Exit Sub

        Dim tipo As enumTipoCodigo
        If adv Is AdvCCCliente Then
            If ChkEmpresaGrupo.Checked Then tipo = enumTipoCodigo.ClienteGrupo Else tipo = enumTipoCodigo.Cliente
        ElseIf adv Is AdvCCECliente Then
            tipo = enumTipoCodigo.EfectosCliente
        ElseIf adv Is AdvCCEGestionCobros Then
            tipo = enumTipoCodigo.EfectosGestionCobros
        ElseIf adv Is AdvCCAnticipo Then
            tipo = enumTipoCodigo.Anticipos
        Else
            tipo = enumTipoCodigo.EfectosCartera
        End If
        adv.Text = GeneraCContable(fwiIDCliente.Text, mstrIDEjercicio, tipo)
    End Sub

    ''' <summary>The description beside each account box follows the code it holds.</summary>
    Private Sub CuentasContables_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCCliente.TextChanged, AdvCCECliente.TextChanged, AdvCCEGestionCobros.TextChanged, AdvCCAnticipo.TextChanged, AdvCCFianza.TextChanged, AdvCCFraPdte.TextChanged, AdvCCRetencion.TextChanged, AdvIDCCEfectosCartera.TextChanged
        If Not mContabilidad Then Exit Sub
        Dim adv As Cyrinex.Expertis.Engine.UI.AdvSearch = CType(sender, Cyrinex.Expertis.Engine.UI.AdvSearch)
        Dim desc As Cyrinex.Expertis.Engine.UI.UnderLineLabel
        If adv Is AdvCCCliente Then
            desc = ulCCCliente
        ElseIf adv Is AdvCCECliente Then
            desc = ulCCECliente
        ElseIf adv Is AdvCCEGestionCobros Then
            desc = ulCCEGestionCobros
        ElseIf adv Is AdvCCAnticipo Then
            desc = ulCCAnticipo
        ElseIf adv Is AdvCCFianza Then
            desc = ulCCFianza
        ElseIf adv Is AdvCCFraPdte Then
            desc = ulbladvCCFraPdte
        ElseIf adv Is AdvCCRetencion Then
            desc = ulCCRetencion
        Else
            desc = ulblIDCCEfectosCartera
        End If
        If Length(adv.Text) = 0 Then
            desc.Text = String.Empty
        Else
            desc.Text = DescripcionCContable(mstrIDEjercicio, adv.Text)
        End If
    End Sub
#End Region

#Region " Población "
    ''' <summary>The button beside the town opens the towns' search.</summary>
    Private Sub BtnPoblacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPoblacion.Click
        AdvPoblacion.Open()
    End Sub

    ''' <summary>The towns offered are those of the customer's country, when it has one.</summary>
    Private Sub AdvPoblacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvPoblacion.SetPredefinedFilter
        If Length(fwiIdPais.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDPais", FilterOperator.Equal, fwiIdPais.Text))
        End If
    End Sub

    ''' <summary>The chosen town brings its postal code, its province and, where none is given, its country.</summary>
    Private Sub AdvPoblacion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvPoblacion.SelectionChanged
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 OrElse Me.CurrentRow Is Nothing Then Exit Sub
        Dim dr As DataRow = e.Selected.Rows(0)
        Me.CurrentRow("Poblacion") = dr("DescPoblacion")
        Me.CurrentRow("CodPostal") = dr("CodPostal")
        Me.CurrentRow("Provincia") = dr("Provincia")
        TxtPoblacion.Text = dr("DescPoblacion") & String.Empty
        FwiCodigoPostal.Text = dr("CodPostal") & String.Empty
        fwiProvincia.Text = dr("Provincia") & String.Empty
        If Length(fwiIdPais.Text) = 0 AndAlso Length(dr("IDPais")) > 0 Then
            Me.CurrentRow("IDPais") = dr("IDPais")
            fwiIdPais.Text = dr("IDPais")
        End If
        mblnModificado = True
    End Sub

    ''' <summary>
    ''' The country chosen gives the kind of identity document: the national tax number at home, the
    ''' intra-community operator's number in the EU, the country's official document elsewhere.
    ''' </summary>
    Private Sub fwiIdPais_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiIdPais.SelectionChanged
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 OrElse Me.CurrentRow Is Nothing Then Exit Sub
        Dim dr As DataRow = e.Selected.Rows(0)
        If Not dr.Table.Columns.Contains("Extranjero") Then Exit Sub
        Dim tipo As enumTipoDocIdent
        If Not Nz(dr("Extranjero"), False) Then
            tipo = enumTipoDocIdent.NIF
        ElseIf dr.Table.Columns.Contains("CEE") AndAlso Nz(dr("CEE"), False) Then
            tipo = enumTipoDocIdent.NIFOperadorIntra
        Else
            tipo = enumTipoDocIdent.DocOficialPais
        End If
        Me.CurrentRow("TipoDocIdentidad") = CInt(tipo)
        CmbTipoDocIdent.Value = CInt(tipo)
        mblnModificado = True
    End Sub
#End Region

#Region " Bloqueo, grupo y empresa "
    ''' <summary>
    ''' The block's reason and operator are given only for a blocked customer; unblocking clears
    ''' them, so the customer is not saved with a stale reason.
    ''' </summary>
    Private Sub fwiBloqueado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiBloqueado.CheckedChanged
        fwiTexto2.Enabled = fwiBloqueado.Checked
        advIDOperarioBloqueo.Enabled = fwiBloqueado.Checked
        If Not fwiBloqueado.Checked Then
            If Length(fwiTexto2.Text) > 0 Then fwiTexto2.Text = String.Empty
            If Length(advIDOperarioBloqueo.Text) > 0 Then
                advIDOperarioBloqueo.Value = DBNull.Value
                txtDescOperarioBloqueo.Text = String.Empty
            End If
        End If
    End Sub

    ''' <summary>The group's options are offered only while a customer group is given.</summary>
    Private Sub fwiIdGrupoCliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiIdGrupoCliente.TextChanged
        Dim blnResultado As Boolean = Length(fwiIdGrupoCliente.Text) > 0
        fwiGrupoDireccion.Visible = blnResultado
        fwiGrupoTarifa.Visible = blnResultado
        fwiGrupoArticulo.Visible = blnResultado
        fwiGrupoFactura.Visible = blnResultado
        GrupoPresupuesto.Visible = blnResultado
        chkGrupoRiesgo.Visible = blnResultado
    End Sub

    ''' <summary>Clearing the group company's database box drops the database chosen.</summary>
    Private Sub FwiEmpresa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiEmpresa.TextChanged
        If Length(FwiEmpresa.Text) = 0 AndAlso Length(FwiEmpresa.Value) > 0 Then
            FwiEmpresa.Value = DBNull.Value
        End If
    End Sub

    ''' <summary>A double click on the observations adds the text of a predefined observation chosen in its search.</summary>
    Private Sub fwiTexto1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiTexto1.DoubleClick
        If Me.CurrentRow Is Nothing Then Exit Sub
        Dim adv As New AdvancedSearch
        adv.EntityName = "Observacion"
        adv.Open()
        If adv.SelectedRow Is Nothing OrElse adv.SelectedRow.Rows.Count = 0 Then Exit Sub
        Dim texto As String = adv.SelectedRow.Rows(0)("DescObservacion") & String.Empty
        If Length(fwiTexto1.Text) > 0 Then texto = fwiTexto1.Text & vbCrLf & texto
        Me.CurrentRow("Texto") = texto
        fwiTexto1.Text = texto
    End Sub
#End Region

#Region " Grids "
    ''' <summary>New lines of a detail grid take the customer shown.</summary>
    Private Sub ClaveCliente(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid)
        If Me.CurrentRow Is Nothing OrElse Not grid.RootTable.Columns.Contains("IDCliente") Then Exit Sub
        grid.Columns("IDCliente").DefaultValue = Me.CurrentRow("IDCliente")
    End Sub

    ''' <summary>Whether the grid's current line is one already saved (not a new one).</summary>
    Private Function FilaGuardada(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid) As Boolean
        Dim r As Janus.Windows.GridEX.GridEXRow = grid.GetRow()
        If r Is Nothing OrElse Not TypeOf r.DataRow Is DataRowView Then Return False
        Dim estado As DataRowState = CType(r.DataRow, DataRowView).Row.RowState
        Return estado <> DataRowState.Added AndAlso estado <> DataRowState.Detached
    End Function

    ''' <summary>
    ''' Refuses the cells that may not change: the descriptions its searches bring, and the keys of
    ''' a line already saved.
    ''' </summary>
    Private Sub NoEditables(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs, ByVal descripciones() As String, ByVal claves() As String)
        If Array.IndexOf(descripciones, e.Column.Key) >= 0 Then
            e.Cancel = True
        ElseIf Array.IndexOf(claves, e.Column.Key) >= 0 AndAlso FilaGuardada(grid) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>The quantity scales shown are those of the customer's article selected.</summary>
    Private Sub jngArticulos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngArticulos.Click, jngArticulos.SelectionChanged
        If Me.CurrentRow Is Nothing OrElse Length(Me.CurrentRow("IDCliente")) = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", Me.CurrentRow("IDCliente")))
        If Length(jngArticulos.GetValue("IDArticulo")) > 0 Then
            f.Add(New StringFilterItem("IDArticulo", jngArticulos.GetValue("IDArticulo")))
        End If
        jngArtLinea.ReQuery(f)
    End Sub

    Private Sub jngArticulos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngArticulos.GotFocus
        ClaveCliente(jngArticulos)
    End Sub

    Private Sub jngArticulos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngArticulos.EditingCell
        NoEditables(jngArticulos, e, New String() {"DescArticulo", "DescUDExpedicion"}, New String() {"IDArticulo"})
    End Sub

    ''' <summary>A new scale is of the article selected in the articles' grid.</summary>
    Private Sub jngArtLinea_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngArtLinea.GotFocus
        ClaveCliente(jngArtLinea)
        jngArtLinea.Columns("IDArticulo").DefaultValue = jngArticulos.GetValue("IDArticulo")
    End Sub

    ''' <summary>A scale's article follows the articles' grid; its quantity is its key once saved.</summary>
    Private Sub jngArtLinea_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngArtLinea.EditingCell
        NoEditables(jngArtLinea, e, New String() {"IDArticulo"}, New String() {"QDesde"})
    End Sub

    ''' <summary>The customer's first bank is its default one.</summary>
    Private Sub jngBancos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngBancos.GotFocus
        ClaveCliente(jngBancos)
        jngBancos.Columns("Predeterminado").DefaultValue = (jngBancos.RowCount = 0)
    End Sub

    Private Sub jngBancos_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngBancos.EditingCell
        NoEditables(jngBancos, e, New String() {"DescBanco"}, New String() {})
    End Sub

    ''' <summary>
    ''' A new address takes the customer's name, tax number and country, serves for shipping,
    ''' invoicing and drafts, and is the default of each while the customer has none.
    ''' </summary>
    Private Sub jngDirecciones_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngDirecciones.GotFocus
        ClaveCliente(jngDirecciones)
        With jngDirecciones
            .Columns("RazonSocial").DefaultValue = fwiRazonSocial.Text
            .Columns("CifCliente").DefaultValue = fwiCif.Text
            If Length(fwiIdPais.Text) > 0 Then .Columns("IDPais").DefaultValue = fwiIdPais.Text
            .Columns("Envio").DefaultValue = True
            .Columns("Factura").DefaultValue = True
            .Columns("Giro").DefaultValue = True
            .Columns("PredeterminadaEnvio").DefaultValue = (.RowCount = 0)
            .Columns("PredeterminadaFactura").DefaultValue = (.RowCount = 0)
            .Columns("PredeterminadaGiro").DefaultValue = (.RowCount = 0)
        End With
    End Sub

    ''' <summary>Once the customer has addresses, their warehouse, work and excise code are shown, as an address added from the card shows them.</summary>
    Private Sub jngDirecciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngDirecciones.Click
        If jngDirecciones.RowCount = 0 Then Exit Sub
        jngDirecciones.Columns("IDAlmacen").Visible = True
        jngDirecciones.Columns("DescAlmacen").Visible = True
        jngDirecciones.Columns("IDObra").Visible = True
        jngDirecciones.Columns("IDCAE").Visible = True
    End Sub

    ''' <summary>The excise destination of an address is given only for an EMCS address.</summary>
    Private Sub jngDirecciones_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngDirecciones.EditingCell
        NoEditables(jngDirecciones, e, New String() {"DescPais", "DescAlmacen"}, New String() {})
        If Not e.Cancel AndAlso (e.Column.Key = "CodigoTipoDestino" OrElse e.Column.Key = "TipoDestinoInterno") Then
            e.Cancel = Not Nz(jngDirecciones.GetValue("EMCS"), False)
        End If
    End Sub

    Private Sub jngFamilia_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngFamilia.GotFocus
        ClaveCliente(jngFamilia)
    End Sub

    ''' <summary>A new observation is the customer's.</summary>
    Private Sub jngObservaciones_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngObservaciones.AddingRecord
        If Me.CurrentRow Is Nothing Then Exit Sub
        If Length(jngObservaciones.GetValue("IDCliente")) = 0 Then jngObservaciones.SetValue("IDCliente", Me.CurrentRow("IDCliente"))
    End Sub

    Private Sub jngObservaciones_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngObservaciones.GotFocus
        ClaveCliente(jngObservaciones)
    End Sub

    Private Sub jngObservaciones_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngObservaciones.EditingCell
        NoEditables(jngObservaciones, e, New String() {"DescObservacion"}, New String() {})
    End Sub

    ''' <summary>A double click on a line with a predefined observation opens that observation.</summary>
    Private Sub jngObservaciones_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngObservaciones.DoubleClick
        If Length(jngObservaciones.GetValue("IDObservacion")) > 0 Then
            ExpertisApp.OpenForm("MOBSERVACION", New StringFilterItem("IDObservacion", jngObservaciones.GetValue("IDObservacion")))
        End If
    End Sub

    Private Sub jngPromociones_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngPromociones.GotFocus
        ClaveCliente(jngPromociones)
    End Sub

    ''' <summary>The promotion's description and dates are the promotion's own.</summary>
    Private Sub jngPromociones_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngPromociones.EditingCell
        NoEditables(jngPromociones, e, New String() {"DescPromocion", "FechaDesde", "FechaHasta"}, New String() {"IDPromocion"})
    End Sub

    ''' <summary>The agents of this grid are the customer's for every article (no article).</summary>
    Private Sub jngRepresentantes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngRepresentantes.GotFocus
        ClaveCliente(jngRepresentantes)
        jngRepresentantes.Columns("IDArticulo").DefaultValue = String.Empty
    End Sub

    Private Sub jngRepresentantesArticulos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngRepresentantesArticulos.GotFocus
        ClaveCliente(jngRepresentantesArticulos)
    End Sub

    ''' <summary>A new rate goes after the customer's others.</summary>
    Private Sub jngTarifas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngTarifas.GotFocus
        ClaveCliente(jngTarifas)
        jngTarifas.Columns("Orden").DefaultValue = jngTarifas.RowCount + 1
    End Sub

    Private Sub jngTarifas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngTarifas.EditingCell
        NoEditables(jngTarifas, e, New String() {"DescTarifa"}, New String() {"IDTarifa"})
    End Sub

    Private Sub jngVacaciones_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngVacaciones.GotFocus
        ClaveCliente(jngVacaciones)
    End Sub

    ''' <summary>A click on a sale opens the sale's file of its local.</summary>
    Private Sub GridVentas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVentas.Click
        If GridVentas.RowCount > 0 AndAlso Length(GridVentas.GetValue("IDLocal")) > 0 Then
            ExpertisApp.OpenForm("OBPROFICHA", New NumberFilterItem("IDLocal", GridVentas.GetValue("IDLocal")))
        End If
    End Sub
#End Region

End Class
