' Fills the tabs of a user control with data for the article selected in jsGrid. Each row change,
' and each switch of panel, reloads the active panel: either cost fields for the article or the
' list of rates for it. Selecting a row in the article or rate sub-grids builds a Filter from a
' typed client or article key, or the grid's own key, plus the row's key. That filter requeries a
' detail grid and, for rates, fills summary labels through DatosArtLinea. On load the control
' registers context-menu actions and translates panel captions, and right-clicking jsGrid shows or
' hides the order and offer actions for the current row. Option Compare Text makes the Select Case
' on panel captions case-insensitive.
Option Compare Text

Imports Cyrinex.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

#Region "Expertis"
Imports Cyrinex.Expertis.Business.Negocio
#End Region

Partial Public Class UsrTabCon
    Inherits System.Windows.Forms.UserControl

#Region "Articulos"
    ''' <summary>
    ''' Builds a filter from the client code typed in FwIdCliente, or else the selected row's
    ''' IDCliente, plus the row's IDArticulo, and requeries jngArtLinea with it; nothing runs in the
    ''' designer.
    ''' </summary>
    Private Sub jngArticulos_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngArticulos.SelectionChanged
        Try
            If Not Me.DesignMode Then
                Dim ofilter As New Filter
                ' The typed client code wins over the row value; when both are empty no client
                ' condition is added at all.
                If [Global].Length(FwIdCliente.Text) > 0 Then
                    ofilter.Add("IDCliente", FwIdCliente.Text)
                ElseIf [Global].Length(jngArticulos.GetValue("IDCliente")) > 0 Then
                    ofilter.Add("IDCliente", jngArticulos.GetValue("IDCliente"))
                End If
                If [Global].Length(jngArticulos.GetValue("IDArticulo")) > 0 Then
                    ofilter.Add("IDArticulo", jngArticulos.GetValue("IDArticulo"))
                End If
                If Not ofilter Is Nothing Then
                    jngArtLinea.ReQuery(ofilter)
                End If
            End If
        Catch ex As Exception
            ' Any failure is shown in a message box instead of escaping the event handler.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Tarifas"
    ''' <summary>
    ''' Copies the first row that TarifaArticulo returns for the filter into the rate labels; a
    ''' Nothing filter or an empty result clears them through VaciarDatos. Called by
    ''' jngTarifa_SelectionChanged before the detail grid is requeried with the same filter.
    ''' </summary>
    Public Sub DatosArtLinea(ByVal ofilter As Filter)
        If Not ofilter Is Nothing Then
            Dim odt As DataTable
            Dim otbl As New Cyrinex.Expertis.Business.Negocio.TarifaArticulo
            odt = otbl.Filter(ofilter)
            ' Only row 0 is read, so when the filter matches several rows the others are ignored.
            If odt IsNot Nothing AndAlso odt.Rows.Count > 0 Then
                ' Reference and description are written only when non-empty, so a blank value
                ' leaves the previous label text in place.
                If [Global].Length(odt.Rows(0)("Referencia")) > 0 Then
                    lblRef.Text = odt.Rows(0)("Referencia")
                End If
                If [Global].Length(odt.Rows(0)("DescReferencia")) > 0 Then
                    lblDesc.Text = odt.Rows(0)("DescReferencia")
                End If
                ' The unit is assigned without the emptiness check used for reference and
                ' description.
                lblUd.Text = odt.Rows(0)("UdValoracion")
                ' Prices and the three discounts go through xRound with 2 as the decimal count
                ' before display.
                lblPrecio.Text = [Global].xRound(odt.Rows(0)("Precio"), 2)
                lblPVP.Text = [Global].xRound(odt.Rows(0)("PVP"), 2)
                lblDto1.Text = [Global].xRound(odt.Rows(0)("Dto1"), 2)
                lblDto2.Text = [Global].xRound(odt.Rows(0)("Dto2"), 2)
                lblDto3.Text = [Global].xRound(odt.Rows(0)("Dto3"), 2)
            Else
                VaciarDatos()
            End If
        Else
            VaciarDatos()
        End If
    End Sub

    ''' <summary>
    ''' Resets the rate labels: the text labels to Nothing and the numeric ones to 0, which becomes
    ''' the string "0" on assignment to Text.
    ''' </summary>
    Public Sub VaciarDatos()
        lblRef.Text = Nothing
        lblDesc.Text = Nothing
        lblUd.Text = 0
        lblPrecio.Text = 0
        lblPVP.Text = 0
        lblDto1.Text = 0
        lblDto2.Text = 0
        lblDto3.Text = 0
    End Sub

    ''' <summary>
    ''' Works like jngArticulos_SelectionChanged, but for rates: the article comes from FwidArticulo
    ''' or else jsGrid's current row, and it is combined with the selected IDTarifa.
    ''' </summary>
    Private Sub jngTarifa_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngTarifa.SelectionChanged
        Try
            If Not Me.DesignMode Then
                Dim ofilter As New Filter
                If [Global].Length(FwidArticulo.Text) > 0 Then
                    ofilter.Add("IDArticulo", FwidArticulo.Text)
                ElseIf [Global].Length(jsGrid.GetValue("IDArticulo")) > 0 Then
                    ofilter.Add("IDArticulo", jsGrid.GetValue("IDArticulo"))
                End If
                If [Global].Length(jngTarifa.GetValue("IDTarifa")) > 0 Then
                    ofilter.Add("IDTarifa", jngTarifa.GetValue("IDTarifa"))
                End If
                If Not ofilter Is Nothing Then
                    ' The labels are filled first, then the line grid is requeried, both from the
                    ' same filter object.
                    DatosArtLinea(ofilter)
                    jngTarifaArticuloLinea.ReQuery(ofilter)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Grid"
    ''' <summary>
    ''' Registers the grid actions and translates the captions when the control loads; both are
    ''' skipped in the designer.
    ''' </summary>
    Private Sub UsrTabCon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Not Me.DesignMode Then
                Dim oFilter As New Filter

                LoadGridActions()
                LoadCaptions()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds context-menu command keys to handlers; jsGrid_MouseUp later toggles the order and
    ''' offer commands by these same keys.
    ''' </summary>
    Private Sub LoadGridActions()
        jsGrid.Actions.Add(cnABRIR_PEDIDO, New ActionProcedure(AddressOf AccionVerPedido))
        jsGrid.Actions.Add(cnINFORMACION_ARTICULO, New ActionProcedure(AddressOf AccionVerArticulo))
        jsGrid.Actions.Add(cnABRIR_OFERTA, New ActionProcedure(AddressOf AccionVerOferta))
        jngOfertas.Actions.Add(cnINFORMACION_OFERTA, New ActionProcedure(AddressOf AccionOfertaPedido))
    End Sub

    ''' <summary>
    ''' Each caption is passed through ExpertisApp.Traslate; Primer Nivel and Acumulado each label
    ''' two separate panels.
    ''' </summary>
    Private Sub LoadCaptions()
        'PANELES
        uiPanel4.Text = ExpertisApp.Traslate("Artículos")
        uiPanel7.Text = ExpertisApp.Traslate("Ofertas")
        uiPanel8.Text = ExpertisApp.Traslate("Costes")
        uiPanel12.Text = ExpertisApp.Traslate("Artículos Tarifa")
        uiPanel17.Text = ExpertisApp.Traslate("Tarifas Asociadas a Cliente")
        uiPanel18.Text = ExpertisApp.Traslate("Descuentos")
        uiPanel19.Text = ExpertisApp.Traslate("Promociones")
        uiPanel20.Text = ExpertisApp.Traslate("Coste Estándar")
        uiPanel11.Text = ExpertisApp.Traslate("Última Compra")
        uiPanel22.Text = ExpertisApp.Traslate("Primer Nivel")
        uiPanel23.Text = ExpertisApp.Traslate("Acumulado")
        uiPanel24.Text = ExpertisApp.Traslate("Primer Nivel")
        uiPanel25.Text = ExpertisApp.Traslate("Acumulado")
    End Sub

    ''' <summary>
    ''' On right-click, shows the open-offer command only when the current row has a NumOferta, and
    ''' the open-order command only when it has an NPedido; an empty grid or any other button
    ''' changes nothing.
    ''' </summary>
    Private Sub jsGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles jsGrid.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If Not IsNothing(jsGrid) AndAlso jsGrid.RowCount > 0 Then
                If [Global].Length(jsGrid.Value("NumOferta")) > 0 Then
                    jsGrid.UiCommandManager1.Commands(cnABRIR_OFERTA).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    jsGrid.UiCommandManager1.Commands(cnABRIR_OFERTA).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
                If [Global].Length(jsGrid.Value("NPedido")) > 0 Then
                    jsGrid.UiCommandManager1.Commands(cnABRIR_PEDIDO).Visible = Janus.Windows.UI.InheritableBoolean.True
                Else
                    jsGrid.UiCommandManager1.Commands(cnABRIR_PEDIDO).Visible = Janus.Windows.UI.InheritableBoolean.False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the order form for the row's IDPedido, closing any open MPED form first; an empty id
    ''' does nothing.
    ''' </summary>
    Private Sub AccionVerPedido()
        If [Global].Length(jsGrid.Value("IDPedido")) > 0 Then
            If ExpertisApp.IsFormOpen("MPED") Then
                ExpertisApp.CloseForm("MPED")
            End If
            ExpertisApp.OpenForm("MPED", New StringFilterItem("IDPedido", jsGrid.Value("IDPedido")))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the article form, keyed by the row's IDArticulo.
    ''' </summary>
    Private Sub AccionVerArticulo()
        If [Global].Length(jsGrid.Value("IDArticulo")) > 0 Then
            If ExpertisApp.IsFormOpen("MARTICULO") Then
                ExpertisApp.CloseForm("MARTICULO")
            End If
            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", jsGrid.Value("IDArticulo")))
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the offer form, keyed by the row's IDOfertaComercial from jsGrid.
    ''' </summary>
    Private Sub AccionVerOferta()
        If [Global].Length(jsGrid.Value("IDOfertaComercial")) > 0 Then
            If ExpertisApp.IsFormOpen("OFERCON") Then
                ExpertisApp.CloseForm("OFERCON")
            End If
            ExpertisApp.OpenForm("OFERCON", New StringFilterItem("IDOfertaComercial", jsGrid.Value("IDOfertaComercial")))
        End If
    End Sub

    ''' <summary>
    ''' Reads jngOfertas rather than jsGrid and treats the offer id as a number: Nz turns a null
    ''' into 0, which fails the &gt; 0 test, and the form opens with a numeric equality filter.
    ''' </summary>
    Private Sub AccionOfertaPedido()
        If Nz(jngOfertas.Value("IDOfertaComercial"), 0) > 0 Then
            If ExpertisApp.IsFormOpen("OFERCON") Then
                ExpertisApp.CloseForm("OFERCON")
            End If
            ExpertisApp.OpenForm("OFERCON", New Cyrinex.Expertis.Engine.NumberFilterItem("IDOfertaComercial", FilterOperator.Equal, jngOfertas.Value("IDOfertaComercial")))
        End If
    End Sub

    ''' <summary>
    ''' Every row change in jsGrid reloads whichever panel is active.
    ''' </summary>
    Private Sub jsGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGrid.SelectionChanged
        If Not Me.DesignMode Then
            SelectedTabChange()
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the selected panel's caption: Costes loads cost fields and Artículos Tarifa
    ''' loads the rate grid, while any other caption loads nothing here. Also called when the panel
    ''' selection changes.
    ''' </summary>
    Private Sub SelectedTabChange()
        Select Case uiPanel3.SelectedPanel.Text
            Case "Costes"
                CargarCostes()
            Case "Artículos Tarifa"
                ' With no data source or no rows the rate grid is cleared rather than filtered.
                If Not jsGrid.DataSource Is Nothing AndAlso jsGrid.RowCount > 0 Then
                    Dim ofilter As New Filter
                    Dim ods As New DataEngine
                    ofilter.Add(New StringFilterItem("IDArticulo", jsGrid.GetValue("IDArticulo")))
                    ' Loads the frmMntoTarifa data through DataEngine, restricted to the selected
                    ' article.
                    jngTarifa.DataSource = ods.Filter("frmMntoTarifa", ofilter)
                Else
                    jngTarifa.DataSource = Nothing
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Clears every cost field first, so nothing from the previously selected article survives.
    ''' Then, when an article is selected, it reads the article by primary key, the last supplier's
    ''' description and the standard-cost record.
    ''' </summary>
    Private Sub CargarCostes()
        VaciarCostes()
        If [Global].Length(jsGrid.GetValue("IDArticulo")) > 0 Then
            Dim odt As DataTable
            Dim odtCosteStandar As DataTable
            Dim oProveedor As DataTable
            Dim otblArticulo As New Articulo
            Dim arrayCab() As Object

            arrayCab = {jsGrid.GetValue("IDArticulo")}
            ' SelOnPrimaryKey takes the key values as an object array, here holding only
            ' IDArticulo.
            odt = otblArticulo.SelOnPrimaryKey(arrayCab)

            If Not IsNothing(odt) AndAlso odt.Rows.Count > 0 Then
                ' Nz maps null prices to 0 so the numeric inputs always get a number.
                fwiPrecioStdA.Value = Nz(odt.Rows(0)("PrecioEstandarA"), 0)
                fwiPrecioStdB.Value = Nz(odt.Rows(0)("PrecioEstandarB"), 0)
                fwiPuntoVerde.Value = Nz(odt.Rows(0)("Puntoverde"), 0)
                fwiPVPMinimo.Value = Nz(odt.Rows(0)("PVPminimo"), 0)
                ' Dates are written only when present, and DateValue keeps just the date part.
                If [Global].Length(odt.Rows(0)("FechaEstandar")) > 0 Then
                    fwFechaStd.Text = DateValue(odt.Rows(0)("FechaEstandar"))
                End If
                fwiPrecUltCompra.Value = Nz(odt.Rows(0)("precioUltimaCompraA"), 0)
                ' Concatenating String.Empty turns a DBNull supplier id into an empty string.
                fwiProvUltCompra.Text = odt.Rows(0)("IdProveedorUltimacompra") & String.Empty
                If [Global].Length(odt.Rows(0)("FechaUltimaCompra")) > 0 Then
                    FwFecha.Text = DateValue(odt.Rows(0)("FechaUltimaCompra"))
                End If

                ' The supplier lookup uses the id just written to fwiProvUltCompra, so it must
                ' come after that assignment; with no supplier FwInput1 stays empty from
                ' VaciarCostes.
                If [Global].Length(fwiProvUltCompra.Text) > 0 Then
                    Dim otblProveedor As New Proveedor
                    arrayCab = {fwiProvUltCompra.Text}
                    oProveedor = otblProveedor.SelOnPrimaryKey(arrayCab)
                    If oProveedor IsNot Nothing AndAlso oProveedor.Rows.Count > 0 Then
                        FwInput1.Text = oProveedor.Rows(0)("DescProveedor") & String.Empty
                    End If
                End If

                '//CARGAMOS COSTE ESTANDAR
                Dim otblCosteStandar As New ArticuloCosteEstandar
                ' The standard-cost table is keyed by the same article id.
                arrayCab = {jsGrid.GetValue("IDArticulo")}
                odtCosteStandar = otblCosteStandar.SelOnPrimaryKey(arrayCab)
                If odtCosteStandar IsNot Nothing AndAlso odtCosteStandar.Rows.Count > 0 Then
                    If [Global].Length(odtCosteStandar.Rows(0)("FechaEstandar")) > 0 Then
                        FwiFechaEstandar.Text = DateValue(odtCosteStandar.Rows(0)("FechaEstandar"))
                    End If
                    ' These cost values are assigned without Nz, unlike the article fields above.
                    FwiCosteMatStdA.Value = odtCosteStandar.Rows(0)("CosteMatStdA")
                    FwiCosteOpeStdA.Value = odtCosteStandar.Rows(0)("CosteOpeStdA")
                    FwiCosteExtStdA.Value = odtCosteStandar.Rows(0)("CosteExtStdA")
                    FwiCosteVarStdA.Value = odtCosteStandar.Rows(0)("CosteVarStdA")
                    FwiCosteStdA.Value = odtCosteStandar.Rows(0)("CosteStdA")
                    FwiCosteAcuMatStdA.Value = odtCosteStandar.Rows(0)("CosteAcuMatStdA")
                    FwiCosteAcuOpeStdA.Value = odtCosteStandar.Rows(0)("CosteAcuOpeStdA")
                    FwiCosteAcuExtStdA.Value = odtCosteStandar.Rows(0)("CosteAcuExtStdA")
                    FwiCosteAcuVarStdA.Value = odtCosteStandar.Rows(0)("CosteAcuVarStdA")
                    If [Global].Length(odtCosteStandar.Rows(0)("FechaUltimo")) > 0 Then
                        FwiFechaUltimo.Text = DateValue(odtCosteStandar.Rows(0)("FechaUltimo"))
                    End If
                    FwiCosteMatUltA.Value = odtCosteStandar.Rows(0)("CosteMatUltA")
                    FwiCosteOpeUltA.Value = odtCosteStandar.Rows(0)("CosteOpeUltA")
                    FwiCosteVarUltA.Value = odtCosteStandar.Rows(0)("CosteVarUltA")
                    FwiCosteUltimoA.Value = odtCosteStandar.Rows(0)("CosteUltimoA")
                    FwiCosteExtUltA.Value = odtCosteStandar.Rows(0)("CosteExtUltA")
                    FwiCosteAcuMatUltA.Value = odtCosteStandar.Rows(0)("CosteAcuMatUltA")
                    FwiCosteAcuOpeUltA.Value = odtCosteStandar.Rows(0)("CosteAcuOpeUltA")
                    FwiCosteAcuExtUltA.Value = odtCosteStandar.Rows(0)("CosteAcuExtUltA")
                    FwiCosteAcuVarUltA.Value = odtCosteStandar.Rows(0)("CosteAcuVarUltA")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every field CargarCostes writes: numbers to 0, and dates and text to empty strings.
    ''' </summary>
    Private Sub VaciarCostes()
        fwiPrecioStdA.Value = 0
        fwiPrecioStdB.Value = 0
        fwiPuntoVerde.Value = 0
        fwiPVPMinimo.Value = 0
        fwFechaStd.Text = String.Empty
        fwiPrecUltCompra.Value = 0
        FwFecha.Text = String.Empty
        FwiFechaEstandar.Text = String.Empty
        FwInput1.Text = String.Empty
        fwiProvUltCompra.Text = String.Empty

        FwiCosteMatStdA.Value = 0
        FwiCosteOpeStdA.Value = 0
        FwiCosteExtStdA.Value = 0
        FwiCosteVarStdA.Value = 0
        FwiCosteStdA.Value = 0
        FwiCosteAcuMatStdA.Value = 0
        FwiCosteAcuOpeStdA.Value = 0
        FwiCosteAcuExtStdA.Value = 0
        FwiCosteAcuVarStdA.Value = 0

        FwiFechaUltimo.Text = String.Empty
        FwiCosteMatUltA.Value = 0
        FwiCosteOpeUltA.Value = 0
        FwiCosteVarUltA.Value = 0
        FwiCosteUltimoA.Value = 0
        FwiCosteExtUltA.Value = 0
        FwiCosteAcuMatUltA.Value = 0
        FwiCosteAcuOpeUltA.Value = 0
        FwiCosteAcuExtUltA.Value = 0
        FwiCosteAcuVarUltA.Value = 0

    End Sub
#End Region

    ''' <summary>
    ''' Switching panels reloads the newly selected panel for the current jsGrid row.
    ''' </summary>
    Private Sub uiPanel3_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles uiPanel3.SelectedPanelChanged
        SelectedTabChange()
    End Sub
End Class
