' Lets the user pick a due term of the latest harvest, calculate supplier amounts for it, break
' them down, and create invoices from the checked grid rows. On load the form reads the latest
' harvest into intVendimia, loads that harvest's terms into dtVtos and the term combo, and fills
' the calculation-type combo. Choosing a term sets the pricing controls and re-runs the grid
' query, which QueryExecuting limits to that term. Each action reads the selected term and the
' current grid row, passes a parameter structure to a business task through ExecuteTask, and then
' calls Execute to reload the grid. With Option Compare Text, string comparisons with = in this
' file ignore case, including the supplier match in AccionDesglosar.
Option Compare Text

Partial Public Class BdgFacturacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' Terms of the harvest loaded at startup. cmbVencimiento_ValueChanged sorts its default view
    ''' and looks up the selected term's row in it.
    ''' </summary>
    Private dtVtos As DataTable
    ''' <summary>
    ''' Latest harvest number, set once on load. It filters the term list and is passed to the
    ''' amount calculation.
    ''' </summary>
    Private intVendimia As Integer

    ''' <summary>
    ''' The grid is the primary object, and the query and clear-filter buttons are hidden because
    ''' the term combo drives the query.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.SetCIPrimaryObject(VtosProveedor, False)

        Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    ''' <summary>
    ''' dtVtos is assigned before it becomes the combo's DataSource, so a ValueChanged raised by the
    ''' binding already finds the table.
    ''' </summary>
    Private Sub BdgFacturacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim BEUltVendimia As Business.Bodega.BdgVendimia
        BEUltVendimia = New Business.Bodega.BdgVendimia
        ' UltimaVendimia takes no real input, so a new Object is passed only to satisfy the task
        ' signature.
        intVendimia = Engine.UI.ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)
        Me.Vendimia.Text = intVendimia
        BEUltVendimia = Nothing

        Dim f As New Engine.Filter
        f.Add("Vendimia", Engine.FilterOperator.Equal, intVendimia)

        Dim BEVtos As New Business.Bodega.BdgVendimiaVto
        dtVtos = BEVtos.Filter(f)
        Me.cmbVencimiento.DataSource = dtVtos
        Me.cmbVencimiento.ValueMember = "IDVendimiaVto"

        ' The calculation type defaults to the value stored in the parameters as
        ' DesgloseEnFacturacion.
        Me.cmbTipoCalculo.DataSource = New Engine.UI.EnumData(GetType(Business.Bodega.enumBdgTipoCalculoVtos))
        Me.cmbTipoCalculo.Value = New Business.Bodega.BdgParametro().DesgloseEnFacturacion

        ' TipoVariedad values are shown through the enum's value list and cannot be edited in the
        ' grid.
        Engine.UI.EnumData.PopulateValueList(GetType(Business.Bodega.BdgTipoVariedad), Me.VtosProveedor.Columns("TipoVariedad"))
        Me.VtosProveedor.Columns("TipoVariedad").EditType = Janus.Windows.GridEX.EditType.NoEdit

        Me.LoadToolbarActions()
        Me.LoadGridActions()

    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Calcular Importes", AddressOf AccionCalcular)
        Me.FormActions.Add("Configurar Desglose", AddressOf AccionDesglose)
        Me.FormActions.Add("Crear Facturas", AddressOf AccionCrearFacturas)
        Me.FormActions.Add("Exportar Detalle a Excel", AddressOf AccionExportEntradaVtoToExcel)
    End Sub
    Private Sub LoadGridActions()
        Me.VtosProveedor.Actions.Add("Desglosar", AddressOf AccionDesglosar)
        Me.VtosProveedor.Actions.Add("Asignar Excedentes/Proveedores", AddressOf AccionAsignarExcedente)
        Me.VtosProveedor.Actions.Add("Abrir Factura", AddressOf AccionAbrirFactura)
        Me.VtosProveedor.Actions.Add("Ver Detalle Entradas", AddressOf AccionVerDetalleEntradas)
    End Sub
    ''' <summary>
    ''' Restores or defaults the pricing mode for the chosen term, then reloads the grid. The reload
    ''' also runs when no term is selected.
    ''' </summary>
    Private Sub cmbVencimiento_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVencimiento.ValueChanged

        ' DataView.Find searches on the sort key, so the view must be sorted by IDVendimiaVto. The
        ' sort is only reassigned when it differs.
        If dtVtos.DefaultView.Sort <> "IDVendimiaVto" Then
            dtVtos.DefaultView.Sort = "IDVendimiaVto"
        End If

        If Not cmbVencimiento.Value Is Nothing Then
            Dim pos As Integer
            Dim dr As DataRowView

            ' Find returns -1 for an unknown term, and in that case the pricing controls are left
            ' as they are.
            pos = dtVtos.DefaultView.Find(cmbVencimiento.Value)
            If pos >= 0 Then
                dr = dtVtos.DefaultView.Item(pos)
                ' For an invoiced term the saved settings are restored. TipoCalculo 0 means
                ' default tariff, 1 means per kilo and 2 means specific tariff. For example, a
                ' stored 2 checks only TarifaEspecifica.
                If CBool(dr("Facturado")) Then
                    Xkilo.Checked = CInt(dr("TipoCalculo")) = 1
                    TarifaEspecifica.Checked = CInt(dr("TipoCalculo")) = 2
                    TarifaPredet.Checked = CInt(dr("TipoCalculo")) = 0
                    PrecioxKiloT.Value = dr("PrecioKiloT")
                    PrecioxKiloB.Value = dr("PrecioKiloB")
                    ' Appending String.Empty turns a DBNull tariff id into an empty text.
                    TarifaT.Text = dr("IDTarifaT") & String.Empty
                    TarifaB.Text = dr("IDTarifaB") & String.Empty
                Else
                    ' An uninvoiced term of TipoVto 1 starts in per-kilo mode, and any other type
                    ' starts with the default tariff.
                    If CInt(dr("TipoVto")) = 1 Then 'Jugo
                        Xkilo.Checked = True
                    Else
                        TarifaPredet.Checked = True
                    End If
                End If
            End If
        End If

        ' Checkbox visibility is recalculated before the grid is reloaded for the new term.
        Me.VerActualizarCosteKg()
        Me.Execute()
    End Sub

    ''' <summary>
    ''' The per-kilo prices can only be edited while per-kilo mode is checked.
    ''' </summary>
    Private Sub Xkilo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Xkilo.CheckedChanged
        Me.PrecioxKiloT.Enabled = Xkilo.Checked
        Me.PrecioxKiloB.Enabled = Xkilo.Checked
    End Sub

    Private Sub TarifaEspecifica_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TarifaEspecifica.CheckedChanged
        Me.TarifaT.Enabled = TarifaEspecifica.Checked
        Me.TarifaB.Enabled = TarifaEspecifica.Checked
    End Sub

    ''' <summary>
    ''' Checks are cleared so they do not carry over to the reloaded rows. The query is then limited
    ''' to the selected term.
    ''' </summary>
    Private Sub BdgFacturacion_QueryExecuting(ByVal sender As System.Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Me.VtosProveedor.UnCheckAllRecords()
        e.Filter.Add(New Engine.NumberFilterItem("IDVendimiaVto", Engine.FilterOperator.Equal, Me.cmbVencimiento.Value))
    End Sub

    Private Sub AccionCalcular()
        ' The NegBdgFacturacion view lists rows with no supplier. Each cartillista found is listed
        ' in a warning, and the calculation is aborted.
        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("NegBdgFacturacion", New Engine.IsNullFilterItem("IDProveedor"))
        If dt IsNot Nothing AndAlso dt.Rows.Count <> 0 Then
            Dim sCartillistas As String = String.Empty
            For Each r As DataRow In dt.Select
                sCartillistas &= "    - Cartillista: " & r("IDCartillista") & vbCrLf
            Next
            Engine.UI.ExpertisApp.GenerateMessage("Existen cartillistas con proveedores nulos:| |", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbCrLf, sCartillistas)
            Exit Sub
        End If
        'Calculamos los importes de la campaña
        Dim BEVtoProv As Business.Bodega.BdgProveedorVto
        Dim sp As Business.Bodega.BdgProveedorVto.StCalcularVencimientos
        Dim eTipoCalculo As Business.Bodega.BdgTipoCalculo
        ' The mode comes from the radio buttons, with the default tariff as the fallback when
        ' neither of the other two is checked.
        If Me.Xkilo.Checked Then
            eTipoCalculo = Business.Bodega.BdgTipoCalculo.PrecioKilo
        ElseIf Me.TarifaEspecifica.Checked Then
            eTipoCalculo = Business.Bodega.BdgTipoCalculo.TarifaEspecifica
        Else
            eTipoCalculo = Business.Bodega.BdgTipoCalculo.TarifaPredeterminada
        End If

        BEVtoProv = New Business.Bodega.BdgProveedorVto
        ' Prices and tariff ids are passed whatever mode is chosen, together with the selected
        ' term and calculation type.
        sp = New Business.Bodega.BdgProveedorVto.StCalcularVencimientos(intVendimia, eTipoCalculo, Me.cmbVencimiento.Value, Me.PrecioxKiloT.Value, Me.PrecioxKiloB.Value, Me.TarifaT.Text, Me.TarifaB.Text, Nothing, Me.cmbTipoCalculo.Value)
        Engine.UI.ExpertisApp.ExecuteTask(Of Business.Bodega.BdgProveedorVto.StCalcularVencimientos)(AddressOf Business.Bodega.BdgProveedorVto.CalcularVencimientos, sp)
        Engine.UI.ExpertisApp.GenerateMessage("Proceso Terminado")

        Me.Execute()
    End Sub

    ''' <summary>
    ''' Opens the breakdown dialog for the current row's supplier and variety within the selected
    ''' term. On OK it flags that row as broken down and reloads.
    ''' </summary>
    Private Sub AccionDesglosar()

        Dim sIdProv As String = String.Empty
        Dim idVto As Integer
        Dim iTipoVariedad As Integer
        ' DBNull values are skipped, so a missing supplier stays empty and a missing variety stays
        ' 0.
        If Not IsDBNull(VtosProveedor.GetValue("IDProveedor")) Then sIdProv = VtosProveedor.GetValue("IDProveedor")
        If Not IsDBNull(Me.cmbVencimiento.Value) Then idVto = Me.cmbVencimiento.Value
        If Not IsDBNull(Me.VtosProveedor.GetValue("TipoVariedad")) Then iTipoVariedad = VtosProveedor.GetValue("TipoVariedad")

        ' Both a supplier and a term are required. A DBNull or Nothing term leaves idVto as
        ' 0, which stops the action.
        If Len(sIdProv) <> 0 AndAlso idVto <> 0 Then
            Dim f As New Engine.Filter
            f.Add(New Engine.NumberFilterItem("IDVendimiaVto", idVto))
            f.Add(New Engine.StringFilterItem("IDProveedor", sIdProv))
            f.Add(New Engine.NumberFilterItem("TipoVariedad", iTipoVariedad))

            Dim frmDesglose As New frmDesgloseVto
            frmDesglose.FilterCriteria = f
            If frmDesglose.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim dr As System.Collections.Generic.List(Of DataRow)
                ' Finds the grid rows matching the term, supplier and variety used for the dialog.
                ' For example, term 5, supplier P1 and variety 1 select only rows with those three
                ' values.
                dr = (From r In DirectCast(Me.VtosProveedor.DataSource, DataTable) _
                      Where Not r.IsNull("IDVendimiaVto") AndAlso r("IDVendimiaVto").Equals(idVto) _
                      AndAlso Not r.IsNull("IDProveedor") AndAlso r("IDProveedor") = sIdProv _
                      AndAlso Not r.IsNull("TipoVariedad") AndAlso r("TipoVariedad") = iTipoVariedad).ToList

                ' Only the first match is flagged, and nothing is flagged when no row matches.
                If Not dr Is Nothing AndAlso dr.Count > 0 Then dr(0)("Desglosado") = True

                ' The flag is set on the grid's in-memory table, and then UpdateData is called,
                ' the form is put in edition state and the query is re-run.
                Me.UpdateData(True)
                Me.RecordsState = Engine.UI.RecordsState.Edition
                Me.Execute()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the breakdown configuration dialog. The grid is not reloaded afterwards.
    ''' </summary>
    Private Sub AccionDesglose()
        Dim f As New frmFraDesglose
        f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Works only on checked rows. CheckingRecord already stops invoiced rows and rows with zero
    ''' kilos from being checked.
    ''' </summary>
    Private Sub AccionCrearFacturas()
        Dim dt As DataTable = VtosProveedor.CheckedRecords

        If Not (dt Is Nothing OrElse dt.Rows.Count <= 0) Then

            Dim sContador As String = String.Empty
            Dim BEfrm As New frmContFactura

            ' If the counter dialog is cancelled, sContador stays empty and no invoices are
            ' created.
            If BEfrm.ShowDialog() = DialogResult.OK Then
                sContador = BEfrm.IDContador.Text
            End If

            If Len(sContador) > 0 Then
                ' The confirmation defaults to No (Button2), so pressing Enter does not create
                ' invoices.
                Dim btnRes2 As DialogResult = CType(Engine.UI.ExpertisApp.GenerateMessage("Se crearán las facturas para los registros marcados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2), DialogResult)

                If btnRes2 = DialogResult.Yes Then
                    Dim BEVtoProv As Business.Bodega.BdgProveedorVto
                    Dim sp As Business.Bodega.BdgProveedorVto.StCrearFacturas

                    Me.Cursor = Cursors.WaitCursor
                    BEVtoProv = New Business.Bodega.BdgProveedorVto
                    ' The cost-per-kg flag is passed even when its checkbox is hidden by
                    ' VerActualizarCosteKg.
                    sp = New Business.Bodega.BdgProveedorVto.StCrearFacturas(dt, Me.cmbTipoCalculo.Value, sContador, chkActualizarCosteKg.Checked)
                    Engine.UI.ExpertisApp.ExecuteTask(Of Business.Bodega.BdgProveedorVto.StCrearFacturas)(AddressOf Business.Bodega.BdgProveedorVto.CrearFacturas, sp)
                    Me.VtosProveedor.UnCheckAllRecords()
                    Engine.UI.ExpertisApp.GenerateMessage("Proceso Terminado")

                    Me.Execute()
                    Me.Cursor = Cursors.Default

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the invoice form filtered to the current row's invoice, and only when the row has one.
    ''' </summary>
    Private Sub AccionAbrirFactura()
        If Not IsDBNull(VtosProveedor.GetValue("IDFactura")) Then
            Engine.UI.ExpertisApp.OpenForm("MFACC", New Engine.FilterItem("IDFactura", VtosProveedor.GetValue("IDFactura")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Exports the entry detail of the selected term. Nothing is exported when the query returns no
    ''' rows.
    ''' </summary>
    Private Sub AccionExportEntradaVtoToExcel()

        Dim f As New Engine.Filter()
        f.Add(New Engine.NumberFilterItem("IDVendimiaVto", Me.cmbVencimiento.Value))

        Dim dt As DataTable = New Engine.BE.DataEngine().Filter("frmBdgFacturacionDetalleEntradas", f)
        If (Not dt Is Nothing AndAlso dt.Rows.Count > 0) Then
            Engine.UI.Util.DataTableToExcel(dt)
        End If

    End Sub

    ''' <summary>
    ''' Rows that already have an IDFactura, or whose KilosFra is 0, cannot be checked. For example,
    ''' a row with 1200 kilos and no invoice can be checked, while a row with 0 kilos cannot.
    ''' </summary>
    Private Sub VtosProveedor_CheckingRecord(ByVal sender As Object, ByVal e As Engine.UI.CheckingEventArgs) Handles VtosProveedor.CheckingRecord
        e.Cancel = (e.Row.Cells("IDFactura").Value IsNot DBNull.Value)
        If Not e.Cancel Then
            e.Cancel = (e.Row.Cells("KilosFra").Value = 0)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same row and term guards as AccionDesglosar, then opens the entry detail dialog.
    ''' Its result is ignored and the grid is not reloaded.
    ''' </summary>
    Private Sub AccionAsignarExcedente()

        Dim sIdProv As String = String.Empty
        Dim idVto As Integer
        Dim iTipoVariedad As Integer
        If Not IsDBNull(VtosProveedor.GetValue("IDProveedor")) Then sIdProv = VtosProveedor.GetValue("IDProveedor")
        If Not IsDBNull(Me.cmbVencimiento.Value) Then idVto = Me.cmbVencimiento.Value
        If Not IsDBNull(Me.VtosProveedor.GetValue("TipoVariedad")) Then iTipoVariedad = VtosProveedor.GetValue("TipoVariedad")

        If Len(sIdProv) <> 0 AndAlso idVto <> 0 Then
            Dim f As New Engine.Filter
            f.Add(New Engine.NumberFilterItem("IDVendimiaVto", idVto))
            f.Add(New Engine.StringFilterItem("IDProveedor", sIdProv))
            f.Add(New Engine.NumberFilterItem("TipoVariedad", iTipoVariedad))

            Dim frmDetalle As New frmFacturacionDetalleEntradas
            frmDetalle.FilterCriteria = f
            If frmDetalle.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the same entry detail dialog under the same guards and filter as
    ''' AccionAsignarExcedente, also without reloading.
    ''' </summary>
    Private Sub AccionVerDetalleEntradas()

        Dim sIdProv As String = String.Empty
        Dim idVto As Integer
        Dim iTipoVariedad As Integer
        If Not IsDBNull(VtosProveedor.GetValue("IDProveedor")) Then sIdProv = VtosProveedor.GetValue("IDProveedor")
        If Not IsDBNull(Me.cmbVencimiento.Value) Then idVto = Me.cmbVencimiento.Value
        If Not IsDBNull(Me.VtosProveedor.GetValue("TipoVariedad")) Then iTipoVariedad = VtosProveedor.GetValue("TipoVariedad")

        If Len(sIdProv) <> 0 AndAlso idVto <> 0 Then
            Dim f As New Engine.Filter
            f.Add(New Engine.NumberFilterItem("IDVendimiaVto", idVto))
            f.Add(New Engine.StringFilterItem("IDProveedor", sIdProv))
            f.Add(New Engine.NumberFilterItem("TipoVariedad", iTipoVariedad))

            Dim frmDetalle As New frmFacturacionDetalleEntradas
            frmDetalle.FilterCriteria = f
            If frmDetalle.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' The cost-per-kg checkbox is shown only when the default tariff is checked and the
    ''' calculation type is Importe_y_Rappel. Any other combination hides it.
    ''' </summary>
    Private Sub VerActualizarCosteKg()
        Me.chkActualizarCosteKg.Visible = False
        If Me.TarifaPredet.Checked And Me.cmbTipoCalculo.Value = Business.Bodega.enumBdgTipoCalculoVtos.Importe_y_Rappel Then
            Me.chkActualizarCosteKg.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Changing the calculation type re-evaluates the checkbox visibility.
    ''' </summary>
    Private Sub cmbTipoCalculo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoCalculo.ValueChanged
        Me.VerActualizarCosteKg()
    End Sub

    ''' <summary>
    ''' Checking or unchecking the default tariff re-evaluates the checkbox visibility.
    ''' </summary>
    Private Sub TarifaPredet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TarifaPredet.CheckedChanged
        Me.VerActualizarCosteKg()
    End Sub
End Class
