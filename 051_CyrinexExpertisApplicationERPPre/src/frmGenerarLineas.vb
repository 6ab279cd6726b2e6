' Collects the criteria for generating lines in a destination forecast, taken either from one
' existing forecast or from a range of sales invoices, and passes them to
' PrevisionLinea.GenerarLineasPrevistas. The caller sets TipoPrevisionDestino and
' IdPrevisionBaseForm before the form loads, because Load uses the destination type to disable
' percentage inputs and to build the filters that limit which source forecast types may be used.
' Choosing a source forecast records its type in tipoPrevisionOrigen and re-runs
' rbtPrevisiones_CheckedChanged, which shows only the from–to ranges that fit that type.
' btnAceptar_Click revalidates the source, turns the visible ranges into a filter, runs the
' generation task, and on success exposes the result through ResFinal and closes with DialogResult
' OK. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Formulario de creación de Líneas de Previsión en base a Facturas de Venta ó otras previsiones ya existentes.
''' Variable tipoPrevisionOrigen: Guarda el tipo de previsión desde el que se genera. Se inicializa a menos 1 (Valor que marca que todavía
''' no se ha seleccionado ninguna previsión.)
''' </summary>
Public Class frmGenerarLineas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Destination forecast type. Load, the lookup's predefined filter and btnAceptar_Click all
    ''' read it, so it must be set before the form is shown. The filters built in Load stay fixed
    ''' even if it changes later.
    ''' </summary>
    Dim _TipoPrevisionDestino As enumtpTipoPrevision
    ''' <summary>
    ''' Forecast that receives the generated lines, sent unchanged as IDPrevisionDestino. This form
    ''' never validates it.
    ''' </summary>
    Dim _IdPrevisionBaseForm As String

#Region " Propiedades "
    ''' <summary>
    ''' Tipo de previsión destino
    ''' </summary>
    ''' <value>enumTpTipoPrevision</value>
    ''' <returns>enumTpTipoPrevision</returns>
    Public Property TipoPrevisionDestino() As enumtpTipoPrevision
        Get
            Return _TipoPrevisionDestino
        End Get
        Set(ByVal value As enumtpTipoPrevision)
            _TipoPrevisionDestino = value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de previsión base del formulario
    ''' </summary>
    ''' <value>cadena de caracteres</value>
    ''' <returns>Cadena de caracteres</returns>
    Public Property IdPrevisionBaseForm() As String
        Get
            Return _IdPrevisionBaseForm
        End Get
        Set(ByVal value As String)
            _IdPrevisionBaseForm = value
        End Set
    End Property
    ''' <summary>
    ''' Propiedad que devuelve un valor booleano indicando si es necesario borrar las líneas ya existentes en la previsión
    ''' que se está generando.
    ''' </summary>
    Public ReadOnly Property BorrarLineas() As Boolean
        Get
            ' Same value that btnAceptar_Click sends as BorrarLineasActuales. When it is True, the
            ' generation task is asked to replace the destination's current lines rather than add
            ' to them.
            Return Me.rbtSobreescribir.Checked
        End Get

    End Property
    ''' <summary>
    ''' Propiedad que devuelve un objeto necesario para, en caso de éxito, poder generar la traza de modificación.
    ''' </summary>
    Dim _ResFinal As PrevisionLinea.ResGeneracionLineasPrevision
    Public ReadOnly Property ResFinal() As PrevisionLinea.ResGeneracionLineasPrevision
        Get
            Return _ResFinal
        End Get


    End Property

#End Region
    ''' <summary>
    ''' Source forecast type, with -1 meaning no valid source forecast has been picked yet. While it
    ''' is -1, rbtPrevisiones_CheckedChanged hides every range group. Lookup selection sets it, and
    ''' btnAceptar_Click overwrites it with the type read back from the database before building the
    ''' filter.
    ''' </summary>
    Private tipoPrevisionOrigen As enumtpTipoPrevision = -1

    ''' <summary>
    ''' Sets the defaults: forecast origin, add mode and a one-year increment. It places the invoice
    ''' lookup exactly over the forecast lookup, so the two share one spot and
    ''' rbtPrevisiones_CheckedChanged shows only one of them at a time.
    ''' </summary>
    Private Sub frmGenerarLineas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.rbtPrevisiones.Checked = True
        Me.rbtAñadir.Checked = True
        Me.fwiCalcAños.Value = 1
        Me.AdvFacturaDesde.Location = Me.fwiPrincipalDesde.Location
        ' Disables the percentage inputs that do not apply to the destination type. No input is
        ' disabled for ClienteTipoFamiliaSubFamilia, and a type outside these cases also leaves
        ' all three enabled. Disabled inputs keep their values, and btnAceptar_Click still checks
        ' and sends all three.
        Select Case _TipoPrevisionDestino
            Case enumtpTipoPrevision.ClienteArticulo
                Me.lblCalcPrecio.Enabled = False
                Me.fwiCalcPrecio.Enabled = False
            Case enumtpTipoPrevision.ClienteTipoFamiliaSubFamilia
            Case enumtpTipoPrevision.Articulo
                Me.lblCalcPrecio.Enabled = False
                Me.fwiCalcPrecio.Enabled = False
                Me.lblCalcImporte.Enabled = False
                Me.fwiCalcImporte.Enabled = False
            Case enumtpTipoPrevision.Cliente
                Me.lblCalcCantidad.Enabled = False
                Me.fwiCalcCantidad.Enabled = False
                Me.lblCalcPrecio.Enabled = False
                Me.fwiCalcPrecio.Enabled = False
            Case enumtpTipoPrevision.Zona
                Me.lblCalcCantidad.Enabled = False
                Me.fwiCalcCantidad.Enabled = False
                Me.lblCalcPrecio.Enabled = False
                Me.fwiCalcPrecio.Enabled = False
        End Select

        ' Builds one filter per destination type, listing the TipoPrevision values a source
        ' forecast may have. ClienteArticulo allows only its own type, while the Or filters widen
        ' the set. For example, a Zona destination accepts sources of type Zona, 1, 2 or 4. The
        ' same objects feed both the lookup list and the recheck in btnAceptar_Click, so both
        ' apply the same rule.
        fDestArticuloCliente = New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.And)
        fDestArticuloCliente.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, _TipoPrevisionDestino))
        fDestClienteTipoFamiliaSubFamilia = New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.Or)
        fDestClienteTipoFamiliaSubFamilia.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, _TipoPrevisionDestino))
        fDestClienteTipoFamiliaSubFamilia.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, 2))
        fDestArticulo = New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.Or)
        fDestArticulo.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, _TipoPrevisionDestino))
        fDestArticulo.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, 2)) '2 Articulo-Cliente
        fDestCliente = New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.Or)
        fDestCliente.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, _TipoPrevisionDestino))
        fDestCliente.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, 2))
        fDestCliente.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, 4))
        fDestZona = New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.Or)
        fDestZona.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, _TipoPrevisionDestino))
        fDestZona.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, 1)) 'Cliente
        fDestZona.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, 2)) 'Articulo-Cliente
        fDestZona.Add(New NumberFilterItem("TipoPrevision", FilterOperator.Equal, 4))


    End Sub
    ''' <summary>
    ''' Built in Load from _TipoPrevisionDestino and Nothing before it. Each one is only ever added
    ''' into larger filters, never changed after Load.
    ''' </summary>
    Dim fDestArticuloCliente As Cyrinex.Expertis.Engine.Filter
    Dim fDestClienteTipoFamiliaSubFamilia As Cyrinex.Expertis.Engine.Filter
    Dim fDestArticulo As Cyrinex.Expertis.Engine.Filter
    Dim fDestCliente As Cyrinex.Expertis.Engine.Filter
    Dim fDestZona As Cyrinex.Expertis.Engine.Filter

    ''' <summary>
    ''' Limits the forecast lookup to the source types allowed for the destination. In invoice mode,
    ''' or for a destination type outside the five cases, no restriction is added.
    ''' </summary>
    Private Sub fwiPrincipalDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiPrincipalDesde.SetPredefinedFilter
        If rbtPrevisiones.Checked Then
            Select Case _TipoPrevisionDestino
                Case enumtpTipoPrevision.ClienteArticulo
                    e.Filter.Add(fDestArticuloCliente)
                Case enumtpTipoPrevision.ClienteTipoFamiliaSubFamilia
                    e.Filter.Add(fDestClienteTipoFamiliaSubFamilia)
                Case enumtpTipoPrevision.Articulo
                    e.Filter.Add(fDestArticulo)
                Case enumtpTipoPrevision.Cliente
                    e.Filter.Add(fDestCliente)
                Case enumtpTipoPrevision.Zona
                    e.Filter.Add(fDestZona)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Uses only the first selected row. The row's TipoPrevision becomes the source type, falling
    ''' back to -1 when it is null. The layout is redone only when the type differs from the
    ''' previous one, by calling the radio handler directly, because the radio state itself has not
    ''' changed. For example, picking a Cliente forecast after an Articulo one shows the Cliente and
    ''' Zona ranges and moves pnlClienteZona to Y 88.
    ''' </summary>
    Private Sub fwiPrincipalDesde_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiPrincipalDesde.SelectionChanged
        If rbtPrevisiones.Checked Then
            Dim tpprev As enumtpTipoPrevision = tipoPrevisionOrigen
            fwiPrincipalDesde.Text = e.Selected.Rows(0).Item("IDPrevision") & String.Empty
            tipoPrevisionOrigen = Nz(e.Selected.Rows(0).Item("TipoPrevision"), -1)
            If tpprev <> tipoPrevisionOrigen Then
                Me.rbtPrevisiones_CheckedChanged(rbtPrevisiones, New EventArgs)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Value keeps IDfactura, which btnAceptar_Click uses as the lower invoice bound. Text shows
    ''' Nfactura to the user.
    ''' </summary>
    Private Sub AdvFacturaDesde_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvFacturaDesde.SelectionChanged
        Me.AdvFacturaDesde.Value = e.Selected.Rows(0).Item("IDfactura")
        Me.AdvFacturaDesde.Text = e.Selected.Rows(0).Item("Nfactura")
    End Sub

    ''' <summary>
    ''' Value keeps IDfactura, used as the upper invoice bound, while Text shows Nfactura.
    ''' </summary>
    Private Sub fwiPrincipalHasta_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles fwiPrincipalHasta.SelectionChanged
        Me.fwiPrincipalHasta.Value = e.Selected.Rows(0).Item("IDfactura")
        Me.fwiPrincipalHasta.Text = e.Selected.Rows(0).Item("Nfactura")
    End Sub

    ''' <summary>
    ''' Switches between forecast mode, with a single source lookup, and invoice mode, with a
    ''' from–to invoice pair, then decides which range groups are visible. tipoPrevisionOrigen is
    ''' not reset here, so returning to forecast mode restores the layout of the last picked
    ''' forecast type. A type matching no case leaves visibility unchanged.
    ''' </summary>
    Private Sub rbtPrevisiones_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtPrevisiones.CheckedChanged
        Me.fwiPrincipalDesde.Visible = Me.rbtPrevisiones.Checked
        Me.lblcFwiPrevision.Visible = fwiPrincipalDesde.Visible()
        Me.AdvFacturaDesde.Visible = Not Me.rbtPrevisiones.Checked
        Me.lblPrincipalHasta.Visible = Me.AdvFacturaDesde.Visible
        Me.fwiPrincipalHasta.Visible = Me.AdvFacturaDesde.Visible
        If rbtPrevisiones.Checked Then
            Me.lblPrincipalDesde.Text = "Previsión origen"
            ' Makes the forecast lookup show DescPrevision of the chosen forecast in
            ' lblcFwiPrevision.
            Me.fwiPrincipalDesde.ASSelectedFields = New ASSelectedFields(New ASSelectedField() {New ASSelectedField("DescPrevision", Me.lblcFwiPrevision)})
            If Me.tipoPrevisionOrigen = -1 Then 'Ocultamos todo hasta que se seleccione un valor válido en IdPrevision 
                'que asegure que calculamos bien el tipo de previsión de origen.
                EstadoVisibleArticulo(False)
                EstadoVisibleTipo(False)
                EstadoVisibleFamilia(False)
                EstadoVisibleSubfamilia(False)
                EstadoVisibleCliente(False)
                EstadoVisibleZona(False)
            Else

                ' pnlClienteZona is moved vertically to follow the groups shown above it: Y 184
                ' when the article group is shown, 160 with only Tipo/Familia/Subfamilia, 88 for
                ' Cliente and 64 for Zona alone. The groups shown per type match exactly the
                ' fields btnAceptar_Click reads for that type.
                Select Case Me.tipoPrevisionOrigen
                    Case enumtpTipoPrevision.Articulo
                        EstadoVisibleArticulo(True)
                        EstadoVisibleTipo(True)
                        EstadoVisibleFamilia(True)
                        EstadoVisibleSubfamilia(True)
                        EstadoVisibleCliente(False)
                        EstadoVisibleZona(False)
                        Me.pnlClienteZona.Location = New Point(Me.pnlClienteZona.Location.X, 184)
                    Case enumtpTipoPrevision.Cliente
                        EstadoVisibleArticulo(False)
                        EstadoVisibleTipo(False)
                        EstadoVisibleFamilia(False)
                        EstadoVisibleSubfamilia(False)
                        EstadoVisibleCliente(True)
                        EstadoVisibleZona(True)
                        Me.pnlClienteZona.Location = New Point(Me.pnlClienteZona.Location.X, 88)

                    Case enumtpTipoPrevision.ClienteArticulo
                        EstadoVisibleArticulo(True)
                        EstadoVisibleTipo(True)
                        EstadoVisibleFamilia(True)
                        EstadoVisibleSubfamilia(True)
                        EstadoVisibleCliente(True)
                        EstadoVisibleZona(True)
                        Me.pnlClienteZona.Location = New Point(Me.pnlClienteZona.Location.X, 184)
                    Case enumtpTipoPrevision.Zona
                        EstadoVisibleArticulo(False)
                        EstadoVisibleTipo(False)
                        EstadoVisibleFamilia(False)
                        EstadoVisibleSubfamilia(False)
                        EstadoVisibleCliente(False)
                        EstadoVisibleZona(True)
                        Me.pnlClienteZona.Location = New Point(Me.pnlClienteZona.Location.X, 64)
                    Case enumtpTipoPrevision.ClienteTipoFamiliaSubFamilia
                        EstadoVisibleArticulo(False)
                        EstadoVisibleTipo(True)
                        EstadoVisibleFamilia(True)
                        EstadoVisibleSubfamilia(True)
                        EstadoVisibleCliente(True)
                        EstadoVisibleZona(True)
                        Me.pnlClienteZona.Location = New Point(Me.pnlClienteZona.Location.X, 160)
                End Select
            End If
        ElseIf rbtFacturas.Checked Then
                ' Invoice lines can be filtered by every dimension, so all groups are shown and
                ' the panel takes its lowest position.
                Me.lblPrincipalDesde.Text = "Factura desde"
                EstadoVisibleArticulo(True)
                EstadoVisibleTipo(True)
                EstadoVisibleFamilia(True)
                EstadoVisibleSubfamilia(True)
                EstadoVisibleCliente(True)
                EstadoVisibleZona(True)
                Me.pnlClienteZona.Location = New Point(Me.pnlClienteZona.Location.X, 184)
        End If
    End Sub

    ''' <summary>
    ''' Runs its steps in order: check the source, build the line filter, check the percentages,
    ''' then generate. Any early Exit Sub leaves the form open for correction. Any exception is
    ''' shown as its message, and Finally always restores the cursor.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        Try

            Dim fic As New Cyrinex.Expertis.Engine.UI.CIMntoFilter
            If Me.rbtPrevisiones.Checked Then
                'Comprobamos que se ha metido algún valor en el campo previsión

                If fwiPrincipalDesde.TextLength = 0 Then
                    ExpertisApp.GenerateMessage("Introduzca la previsión en la que se basarán las nuevas líneas", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Exit Sub
                Else
                    ' Reloads the forecast header using its ID combined with the allowed-type
                    ' filter, that is ID = text AND type in the allowed set. This catches text
                    ' typed without using the lookup. The source type is then taken from the
                    ' database row, replacing the one set on selection.
                    Dim prevBase As New PrevisionCabecera
                    Dim fPrevBase As New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.And)
                    fPrevBase.Add(New StringFilterItem("IDPrevision", FilterOperator.Equal, fwiPrincipalDesde.Text))
                    Select Case _TipoPrevisionDestino
                        Case enumtpTipoPrevision.ClienteArticulo
                            fPrevBase.Add(Me.fDestArticuloCliente)
                        Case enumtpTipoPrevision.ClienteTipoFamiliaSubFamilia
                            fPrevBase.Add(Me.fDestClienteTipoFamiliaSubFamilia)
                        Case enumtpTipoPrevision.Articulo
                            fPrevBase.Add(Me.fDestArticulo)
                        Case enumtpTipoPrevision.Cliente
                            fPrevBase.Add(Me.fDestCliente)
                        Case enumtpTipoPrevision.Zona
                            fPrevBase.Add(Me.fDestZona)
                    End Select
                    Dim dt As DataTable = prevBase.Filter(fPrevBase, Nothing, Nothing)
                    If dt Is Nothing OrElse (dt.Rows.Count = 0) Then
                        ExpertisApp.GenerateMessage("La previsión en base a la cual se prentende generar nuevas líneas no existe o no es de un tipo válido", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    Else
                        tipoPrevisionOrigen = CType(dt.Rows(0).Item("TipoPrevision"), enumtpTipoPrevision)
                    End If
                End If
                ' Every line filter in forecast mode carries the source ID and the date range.
                ' Only the ranges that belong to the source type are added, and an empty box adds
                ' no bound. For example, a Zona source with ZonaDesde "A" and ZonaHasta empty adds
                ' only IDZona >= "A", so text left in hidden boxes is ignored.
                fic.Add("IDPrevision", FilterOperator.Equal, Me.fwiPrincipalDesde.Text)
                fic.Add("FechaPrevision", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.DateTime)
                fic.Add("FechaPrevision", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.DateTime)
                Select Case Me.tipoPrevisionOrigen
                    Case enumtpTipoPrevision.ClienteTipoFamiliaSubFamilia
                        If Me.fwiTipoDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.GreaterThanOrEqual, Me.fwiTipoDesde.Text))
                        If Me.fwiTipoHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.LessThanOrEqual, Me.fwiTipoHasta.Text))
                        If Me.fwiFamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiFamiliaDesde.Text))
                        If Me.fwiFamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.LessThanOrEqual, Me.fwiFamiliaHasta.Text))
                        If Me.fwiSubfamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiSubfamiliaDesde.Text))
                        If Me.fwiSubfamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.LessThanOrEqual, Me.fwiSubfamiliaHasta.Text))
                        If Me.fwiClienteDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.GreaterThanOrEqual, Me.fwiClienteDesde.Text))
                        If Me.fwiClienteHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.LessThanOrEqual, Me.fwiClienteHasta.Text))
                        If Me.fwiZonaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.GreaterThanOrEqual, Me.fwiZonaDesde.Text))
                        If Me.fwiZonaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.LessThanOrEqual, Me.fwiZonaHasta.Text))
                    Case enumtpTipoPrevision.ClienteArticulo
                        If Me.fwiArticuloDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDArticulo", FilterOperator.GreaterThanOrEqual, Me.fwiArticuloDesde.Text))
                        If Me.fwiArticuloHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDArticulo", FilterOperator.LessThanOrEqual, Me.fwiArticuloHasta.Text))
                        If Me.fwiTipoDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.GreaterThanOrEqual, Me.fwiTipoDesde.Text))
                        If Me.fwiTipoHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.LessThanOrEqual, Me.fwiTipoHasta.Text))
                        If Me.fwiFamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiFamiliaDesde.Text))
                        If Me.fwiFamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.LessThanOrEqual, Me.fwiFamiliaHasta.Text))
                        If Me.fwiSubfamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiSubfamiliaDesde.Text))
                        If Me.fwiSubfamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.LessThanOrEqual, Me.fwiSubfamiliaHasta.Text))
                        If Me.fwiClienteDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.GreaterThanOrEqual, Me.fwiClienteDesde.Text))
                        If Me.fwiClienteHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.LessThanOrEqual, Me.fwiClienteHasta.Text))
                        If Me.fwiZonaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.GreaterThanOrEqual, Me.fwiZonaDesde.Text))
                        If Me.fwiZonaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.LessThanOrEqual, Me.fwiZonaHasta.Text))
                    Case enumtpTipoPrevision.Articulo
                        If Me.fwiArticuloDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDArticulo", FilterOperator.GreaterThanOrEqual, Me.fwiArticuloDesde.Text))
                        If Me.fwiArticuloHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDArticulo", FilterOperator.LessThanOrEqual, Me.fwiArticuloHasta.Text))
                        If Me.fwiTipoDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.GreaterThanOrEqual, Me.fwiTipoDesde.Text))
                        If Me.fwiTipoHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.LessThanOrEqual, Me.fwiTipoHasta.Text))
                        If Me.fwiFamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiFamiliaDesde.Text))
                        If Me.fwiFamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.LessThanOrEqual, Me.fwiFamiliaHasta.Text))
                        If Me.fwiSubfamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiSubfamiliaDesde.Text))
                        If Me.fwiSubfamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.LessThanOrEqual, Me.fwiSubfamiliaHasta.Text))
                    Case enumtpTipoPrevision.Cliente
                        If Me.fwiClienteDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.GreaterThanOrEqual, Me.fwiClienteDesde.Text))
                        If Me.fwiClienteHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.LessThanOrEqual, Me.fwiClienteHasta.Text))
                        If Me.fwiZonaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.GreaterThanOrEqual, Me.fwiZonaDesde.Text))
                        If Me.fwiZonaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.LessThanOrEqual, Me.fwiZonaHasta.Text))
                    Case enumtpTipoPrevision.Zona
                        If Me.fwiZonaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.GreaterThanOrEqual, Me.fwiZonaDesde.Text))
                        If Me.fwiZonaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.LessThanOrEqual, Me.fwiZonaHasta.Text))
                End Select
            ElseIf Me.rbtFacturas.Checked Then
                ' Invoice bounds use the lookups' Value, the IDfactura kept on selection, not the
                ' invoice numbers shown. Every non-empty range box then adds a bound.
                fic.Add("IDFactura", FilterOperator.GreaterThanOrEqual, Me.AdvFacturaDesde.Value)
                fic.Add("IDFactura", FilterOperator.LessThanOrEqual, Me.fwiPrincipalHasta.Value)
                fic.Add("FechaPrevision", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.DateTime)
                fic.Add("FechaPrevision", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.DateTime)
                If Me.fwiArticuloDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDArticulo", FilterOperator.GreaterThanOrEqual, Me.fwiArticuloDesde.Text))
                If Me.fwiArticuloHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDArticulo", FilterOperator.LessThanOrEqual, Me.fwiArticuloHasta.Text))
                If Me.fwiTipoDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.GreaterThanOrEqual, Me.fwiTipoDesde.Text))
                If Me.fwiTipoHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDTipo", FilterOperator.LessThanOrEqual, Me.fwiTipoHasta.Text))
                If Me.fwiFamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiFamiliaDesde.Text))
                If Me.fwiFamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDFamilia", FilterOperator.LessThanOrEqual, Me.fwiFamiliaHasta.Text))
                If Me.fwiSubfamiliaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.GreaterThanOrEqual, Me.fwiSubfamiliaDesde.Text))
                If Me.fwiSubfamiliaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDSubFamilia", FilterOperator.LessThanOrEqual, Me.fwiSubfamiliaHasta.Text))
                If Me.fwiClienteDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.GreaterThanOrEqual, Me.fwiClienteDesde.Text))
                If Me.fwiClienteHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDCliente", FilterOperator.LessThanOrEqual, Me.fwiClienteHasta.Text))
                If Me.fwiZonaDesde.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.GreaterThanOrEqual, Me.fwiZonaDesde.Text))
                If Me.fwiZonaHasta.TextLength > 0 Then fic.Add(New StringFilterItem("IDZona", FilterOperator.LessThanOrEqual, Me.fwiZonaHasta.Text))
            End If
            ' Each percentage must be at least -100. The three checks run only after the filter is
            ' built, and focus moves to the first input that fails, even one disabled in Load.
            If CDbl(Me.fwiCalcCantidad.Value) < -100 Then

                ExpertisApp.GenerateMessage("El porcentaje de variación de la cantidad no puede ser inferior a -100", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.fwiCalcCantidad.Focus()
                Exit Sub
            End If
            If CDbl(Me.fwiCalcPrecio.Value) < -100 Then
                ExpertisApp.GenerateMessage("El porcentaje de variación del precio no puede ser inferior a -100", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.fwiCalcPrecio.Focus()
                Exit Sub
            End If
            If CDbl(Me.fwiCalcImporte.Value) < -100 Then
                ExpertisApp.GenerateMessage("El porcentaje de variación del importe no puede ser inferior a -100", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.fwiCalcImporte.Focus()
                Exit Sub
            End If
            ' The wait cursor is undone in the failure branch before the message appears, and
            ' again in Finally.
            Cursor = Cursors.WaitCursor
            ' datosGen carries everything the generation task needs. Its IncrementoAños comes from
            ' CInt, which rounds a fractional year value.
            Dim lineaPrev As New PrevisionLinea, res As New PrevisionLinea.ResGeneracionLineasPrevision, datosGen As New PrevisionLinea.DatosGenLinPrev
            datosGen.BorrarLineasActuales = Me.rbtSobreescribir.Checked
            datosGen.OrigenFacturas = Me.rbtFacturas.Checked
            datosGen.IDPrevisionDestino = Me._IdPrevisionBaseForm
            ' Sends the engine's inner filter built from the IDs, dates and ranges, not the
            ' CIMntoFilter wrapper.
            datosGen.Fil = fic.InnerFilter
            datosGen.TipoPrevisionOrigen = tipoPrevisionOrigen
            datosGen.TipoPrevisionDestino = Me._TipoPrevisionDestino
            datosGen.IncrementoAños = CInt(Me.fwiCalcAños.Value)
            datosGen.IncrementoCantidad = CDbl(Me.fwiCalcCantidad.Value)
            datosGen.IncrementoPrecio = CDbl(Me.fwiCalcPrecio.Value)
            datosGen.IncrementoImporte = CDbl(Me.fwiCalcImporte.Value)
            ' ExecuteTask runs GenerarLineasPrevistas with datosGen and returns its
            ' ResGeneracionLineasPrevision. The form does no line processing itself.
            res = ExpertisApp.ExecuteTask(Of PrevisionLinea.DatosGenLinPrev, PrevisionLinea.ResGeneracionLineasPrevision) _
                (AddressOf PrevisionLinea.GenerarLineasPrevistas, datosGen)
            ' On success the result is kept for ResFinal and DialogResult is set to OK. On failure
            ' the form stays open so the criteria can be changed.
            If res.Exito Then
                _ResFinal = res
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Else
                Me.Cursor = Cursors.Default
                ' Explains the failure. When some lines were rejected, the ValoresNulos and
                ' HayRepeticion flags each add a reason. When none were rejected, the cause given
                ' is that no line met the criteria.
                Dim strMsg As String = "No hubo ninguna modificación en las líneas de la previsión actual." & vbCrLf & "Debido a: "
                If res.NLineasNoPasadas > 0 Then
                    If res.ValoresNulos Then
                        strMsg = strMsg & vbCrLf & vbTab & "- Existencia de valores vacíos."
                    End If
                    If res.HayRepeticion Then
                        strMsg = strMsg & vbCrLf & vbTab & "- Hay repetición de líneas de previsión."
                    End If
                Else
                    strMsg = strMsg & vbCrLf & vbTab & "- No hay líneas que cumplan los requisitos establecidos."
                End If
                ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Catch ex As Exception
            ' Errors from any step, including the generation task, end up here as a plain
            ' MessageBox, and the form stays open.
            MessageBox.Show(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "Estados de visualizaciones"

    ''' <summary>
    ''' Each EstadoVisible helper shows or hides one from–to group of six controls: label, lookup
    ''' and description label at each end. Only visibility changes, and the values stay in place.
    ''' The article group is shown for Articulo, ClienteArticulo and invoice sources.
    ''' </summary>
    Private Sub EstadoVisibleArticulo(ByVal estado As Boolean)
        Me.lblArticuloDesde.Visible = estado
        Me.fwiArticuloDesde.Visible = estado
        Me.lblcfwiArticuloDesde.Visible = estado
        Me.lblArticuloHasta.Visible = estado
        Me.fwiArticuloHasta.Visible = estado
        Me.lblcfwiArticuloHasta.Visible = estado

    End Sub
    ''' <summary>
    ''' The Tipo group is shown for Articulo, ClienteArticulo, ClienteTipoFamiliaSubFamilia and
    ''' invoice sources.
    ''' </summary>
    Private Sub EstadoVisibleTipo(ByVal estado As Boolean)
        Me.lblTipoDesde.Visible = estado
        Me.fwiTipoDesde.Visible = estado
        Me.lblcfwiTipoDesde.Visible = estado
        Me.lblTipoHasta.Visible = estado
        Me.fwiTipoHasta.Visible = estado
        Me.lblcfwiTipoHasta.Visible = estado
    End Sub
    ''' <summary>
    ''' The Familia group is shown for the same sources as the Tipo group.
    ''' </summary>
    Private Sub EstadoVisibleFamilia(ByVal estado As Boolean)
        Me.lblFamiliaDesde.Visible = estado
        Me.fwiFamiliaDesde.Visible = estado
        Me.lblcfwiFamiliaDesde.Visible = estado
        Me.lblFamiliaHasta.Visible = estado
        Me.fwiFamiliaHasta.Visible = estado
        Me.lblcfwiFamiliaHasta.Visible = estado
    End Sub
    ''' <summary>
    ''' The Subfamilia group is shown for the same sources as the Tipo and Familia groups.
    ''' </summary>
    Private Sub EstadoVisibleSubfamilia(ByVal estado As Boolean)
        Me.lblSubfamiliaDesde.Visible = estado
        Me.fwiSubfamiliaDesde.Visible = estado
        Me.lblcfwiSubfamiliaDesde.Visible = estado
        Me.lblSubfamiliaHasta.Visible = estado
        Me.fwiSubfamiliaHasta.Visible = estado
        Me.lblcfwiSubfamiliaHasta.Visible = estado
    End Sub
    ''' <summary>
    ''' The Cliente group is shown for Cliente, ClienteArticulo, ClienteTipoFamiliaSubFamilia and
    ''' invoice sources.
    ''' </summary>
    Private Sub EstadoVisibleCliente(ByVal estado As Boolean)
        Me.lblClienteDesde.Visible = estado
        Me.fwiClienteDesde.Visible = estado
        Me.lblcfwiClienteDesde.Visible = estado
        Me.lblClienteHasta.Visible = estado
        Me.fwiClienteHasta.Visible = estado
        Me.lblcfwiClienteHasta.Visible = estado
    End Sub
    ''' <summary>
    ''' The Zona group is shown for every listed source type except Articulo, and for invoice
    ''' sources.
    ''' </summary>
    Private Sub EstadoVisibleZona(ByVal estado As Boolean)
        Me.lblZonaDesde.Visible = estado
        Me.fwiZonaDesde.Visible = estado
        Me.lblcfwiZonaDesde.Visible = estado
        Me.lblZonaHasta.Visible = estado
        Me.fwiZonaHasta.Visible = estado
        Me.lblcfwiZonaHasta.Visible = estado
    End Sub

#End Region

End Class
