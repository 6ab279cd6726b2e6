' Builds label data for the shipment lines checked in the grid and sends it to printable reports.
' Each toolbar action registered on Load reads the checked rows and fills the shared mdtEtiquetas
' table with one row per label. It then hands that table to a Report chosen by its code. The sheet
' formats first add Vacio padding rows, counted from a position dialog, so printing starts
' part-way down a sheet. Non-picking variants repeat each line CantidadMarca1 times, while picking
' variants emit one row per package found in AlbaranVentaBulto and list the articles that have
' none. Format 2 also takes sequential label numbers from a Contador record, and the grid query is
' narrowed by the filters added in QueryExecuting.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class EtiquetasExpedicion
    Inherits CIMnto

    ''' <summary>
    ''' Label rows for the report currently being built. Each Generar* builder replaces it with a
    ''' fresh table, so nothing carries over between actions. The sheet wrappers set it to Nothing
    ''' before showing the position dialog, so a -1 position leaves no stale table to print.
    ''' </summary>
    Private mdtEtiquetas As DataTable

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

    ' ******************************************************************
#Region " Menu Inferior "
    ' ******************************************************************

    ''' <summary>
    ''' Genera etiquetas de formato Simple 
    ''' </summary>
    Private Sub GenerarEtiquetasFormatoSimple()
        ' Stops here with a message when no grid row is checked.
        If ValidarLineasSeleccionadas() Then
            'Limpiamos el dataTable de la etiqueta
            mdtEtiquetas = Nothing
            ' Uses the same position dialog and the same row builder as the 8-per-sheet format,
            ' but the result goes to the report with code ETS instead of ET8EXP.
            Dim frm As New frmPosicionEtiqueta8()
            frm.ShowDialog()

            Dim Posicion As Integer

            ' Read after ShowDialog returns; the dialog's Posicion is the number of sheet slots to
            ' leave blank before the first label.
            Posicion = frm.Posicion

            ' A value of -1 skips generation entirely, and then no report is opened.
            If Posicion <> -1 Then
                GenerarDataTableEtiquetas8(Posicion)
                ' The builder may produce no rows, for example when every checked line has
                ' CantidadMarca1 below 1; in that case no report is opened.
                If (Not mdtEtiquetas Is Nothing) Then
                    If mdtEtiquetas.Rows.Count > 0 Then
                        Dim rptEtiquetasFormatoSimple As New Report("ETS")
                        ' PromptUser is set on the export options of every report this form opens.
                        rptEtiquetasFormatoSimple.ExportOptions.PromptUser = True
                        rptEtiquetasFormatoSimple.DataSource = mdtEtiquetas
                        ExpertisApp.OpenReport(rptEtiquetasFormatoSimple)
                    End If
                End If
            End If

        End If

    End Sub

    ' ******************************************************************
    ''' <summary>
    ''' Genera etiquetas de formato 2 Etiquetas por linea 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GenerarDatatableEtiquetas2()
        ' Business object used to read and write the Contador record that supplies sequential
        ' label numbers for this format.
        Dim ContadorParaEtiqueta As New Business.General.Contador

        ' Does its own selection check instead of calling ValidarLineasSeleccionadas, so its
        ' message carries OK and information buttons, the application title, and then gives focus
        ' back to the grid.
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dtCheckedRecords As DataTable = Me.Grid.CheckedRecords
            Dim numEtiqueta As Integer
            ' This format adds no leading blank rows, so every row it holds is a real label and
            ' Vacio is a Boolean here, not the 0/1 Integer used by formats 4 and 8.
            Me.mdtEtiquetas = NewDataTableEtiquetas2()
            'Cabecera de la empresa
            Dim dtCabeceraEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

            'Recorremos las lineas que vamos a mostrar
            Dim drsSeleccionados() As DataRow = dtCheckedRecords.Select("CantidadMarca1<>0")
            ' The company header is read once before the loop and copied into every label. Only
            ' checked rows with CantidadMarca1 other than 0 are visited.
            For Each drSeleccionado As DataRow In drsSeleccionados
                Dim drNuevo As DataRow
                ' CantidadMarca1 is the number of identical labels for the line; for example 3
                ' gives three rows, and a negative value gives none because the loop stops as soon
                ' as it is below 1.
                Dim CantidadMarca1 As Integer = drSeleccionado("CantidadMarca1")
                Do Until CantidadMarca1 < 1
                    ' Reset for each label, so a line without a counter, or whose counter is not
                    ' found, prints number 0.
                    numEtiqueta = 0
                    If Length(drSeleccionado("IdContCodBarras")) > 0 Then
                        ' The counter is read and written once per label, not once per line, so a
                        ' line printed three times consumes three consecutive numbers.
                        Dim dttContador = ContadorParaEtiqueta.SelOnPrimaryKey(drSeleccionado("IdContCodBarras"))
                        If Not dttContador Is Nothing AndAlso dttContador.Rows.Count > 0 Then
                            ' The current value is used as this label's number and the stored
                            ' value is advanced; for example Contador 57 gives label 57 and saves
                            ' 58 before the next label reads it again.
                            numEtiqueta = dttContador.Rows(0).Item("Contador")
                            dttContador.Rows(0).Item("Contador") += 1
                            dttContador = ContadorParaEtiqueta.Update(dttContador)
                        End If
                    End If

                    drNuevo = Me.mdtEtiquetas.NewRow

                    ' Several label columns receive values from differently named source columns:
                    ' IDCliente takes ReferenciaProveedor, DescArticulo takes NivelPlano,
                    ' ReferenciaProveedor takes IDArticulo, and DescPais and ProvinciaEmpresa
                    ' carry prefixed batch and shipment values.
                    drNuevo("IDCliente") = drSeleccionado("ReferenciaProveedor")
                    ' The prefixed copy is filled only when the source has text; for example
                    ' ReferenciaProveedor "R10" gives "VR10", and an empty source leaves the
                    ' column unset.
                    If Length(drSeleccionado("ReferenciaProveedor")) > 0 Then drNuevo("IDClienteV") = "V" & drSeleccionado("ReferenciaProveedor")
                    drNuevo("DescCliente") = drSeleccionado("DescCliente")
                    drNuevo("DescArticulo") = drSeleccionado("NivelPlano")
                    drNuevo("RefCliente") = drSeleccionado("RefCliente")
                    drNuevo("DescRefCliente") = drSeleccionado("DescRefCliente")
                    If Length(drSeleccionado("RefCliente")) > 0 Then drNuevo("ReferenciaCliente") = "P" & drSeleccionado("RefCliente")
                    drNuevo("DescRefCliente") = drSeleccionado("DescRefCliente")
                    drNuevo("CantidadET") = drSeleccionado("CantidadMarca2")
                    ' Prefixes the per-label quantity; CantidadMarca2 of 12 gives "Q12". Unlike
                    ' the guarded columns, this is always filled.
                    drNuevo("CantidadETconQ") = "Q" & drSeleccionado("CantidadMarca2")
                    drNuevo("Lote") = drSeleccionado("NSerie")
                    If Length(drSeleccionado("NSerie")) > 0 Then drNuevo("DescPais") = "H" & drSeleccionado("NSerie")
                    drNuevo("FechaAlbaran") = drSeleccionado("FechaAlta")
                    drNuevo("PedidoCliente") = drSeleccionado("IDAlbaran")
                    drNuevo("ProvinciaEmpresa") = "N" & drSeleccionado("IDAlbaran")
                    ' Weights are per unit in the source and scaled by the label quantity;
                    ' PesoNeto 1.5 with CantidadMarca2 4 gives 6.
                    drNuevo("PesoNeto") = drSeleccionado("PesoNeto") * drSeleccionado("CantidadMarca2")
                    drNuevo("PesoBruto") = drSeleccionado("PesoBruto") * drSeleccionado("CantidadMarca2")
                    drNuevo("ReferenciaProveedor") = drSeleccionado("IDArticulo")
                    drNuevo("ReferenciaProveedorEA") = "EA" & drSeleccionado("IDArticulo")
                    drNuevo("NumEtiqueta") = numEtiqueta
                    ' Str puts a leading space before non-negative numbers, and Trim removes it;
                    ' label 57 becomes " 57" and then "S57".
                    drNuevo("NumEtiquetaS") = "S" & Trim(Str(numEtiqueta))
                    drNuevo("Direccion") = drSeleccionado("Direccion")
                    drNuevo("CodPostal") = drSeleccionado("CodPostal")
                    drNuevo("Poblacion") = drSeleccionado("Poblacion")
                    drNuevo("Provincia") = drSeleccionado("Provincia")

                    ' Every row built here is a real label, since this format has no padding rows.
                    drNuevo("Vacio") = False

                    ' When the company lookup returns nothing, the company columns stay empty but
                    ' the label is still added.
                    If Not dtCabeceraEmpresa Is Nothing AndAlso dtCabeceraEmpresa.Rows.Count > 0 Then
                        drNuevo("DescEmpresa") = dtCabeceraEmpresa.Rows(0).Item("DescEmpresa")
                        drNuevo("DireccionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Direccion")
                        drNuevo("CodPostalEmpresa") = dtCabeceraEmpresa.Rows(0).Item("CodPostal")
                        drNuevo("PoblacionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Poblacion")
                    End If

                    Me.mdtEtiquetas.Rows.Add(drNuevo)

                    CantidadMarca1 -= 1
                Loop
            Next

            ' Opens the two-per-row report only when at least one label row was built. If all
            ' checked lines had CantidadMarca1 of 0, nothing is shown.
            If Not mdtEtiquetas Is Nothing Then
                If mdtEtiquetas.Rows.Count > 0 Then
                    Dim rptEtiquetasFormato2 As New Report("ETCB")
                    rptEtiquetasFormato2.ExportOptions.PromptUser = True
                    rptEtiquetasFormato2.DataSource = mdtEtiquetas
                    ExpertisApp.OpenReport(rptEtiquetasFormato2)
                End If
            End If

        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title())
            Me.Grid.Focus()
        End If
    End Sub

    ' ******************************************************************
    ''' <summary>
    ''' Genera etiquetas de formato 2 Etiquetas por linea del picking
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GenerarDatatableEtiquetas2Picking()
        ' Same counter logic as the non-picking format 2, but driven by packages instead of
        ' CantidadMarca1.
        Dim ContadorParaEtiqueta As New Business.General.Contador
        ' Source of the packages recorded for each shipment line; one label is produced per
        ' package row.
        Dim AlbaranBulto As New AlbaranVentaBulto()
        Dim dtCheckedRecords As DataTable = Me.Grid.CheckedRecords

        ' Checks the checked-records table itself rather than CheckedRecordsCount, so an empty or
        ' missing table shows the selection message.
        If Not dtCheckedRecords Is Nothing AndAlso dtCheckedRecords.Rows.Count > 0 Then
            Me.Grid.Update()

            ' Collects, comma-separated, the IDArticulo of every checked line that has no package
            ' rows; it stays Nothing until the first such line.
            Dim cadenaSinPacking As String
            Dim dtBulto As DataTable
            Dim mensajeSinPacking As String
            Me.mdtEtiquetas = NewDataTableEtiquetas2()
            Dim dtCabeceraEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
            Dim numEtiqueta As Integer

            For Each drvAux As DataRow In dtCheckedRecords.Rows
                ' Packages are fetched per shipment line, ordered by NEmbalaje descending, so
                ' labels for one line appear from the highest package number down.
                dtBulto = AlbaranBulto.Filter(New Engine.NumberFilterItem("IdLineaALbaran", drvAux("IDLineaAlbaran")), "NEmbalaje DESC", Nothing)
                ' Assumed true until at least one package row is found for this line.
                Dim SinPacking As Boolean = True
                If Not dtBulto Is Nothing AndAlso dtBulto.Rows.Count > 0 Then
                    SinPacking = False
                    For Each drvBultos As DataRow In dtBulto.Rows
                        Dim drNuevo As DataRow

                        numEtiqueta = 0
                        ' A fresh counter value is drawn for every package, so a line with three
                        ' packages consumes three consecutive numbers.
                        If Length(drvAux("IdContCodBarras")) > 0 Then
                            Dim dttContador = ContadorParaEtiqueta.SelOnPrimaryKey(drvAux("IdContCodBarras"))
                            If Not dttContador Is Nothing AndAlso dttContador.Rows.Count > 0 Then
                                numEtiqueta = dttContador.Rows(0).Item("Contador")
                                dttContador.Rows(0).Item("Contador") += 1
                                dttContador = ContadorParaEtiqueta.Update(dttContador)
                            Else
                                numEtiqueta = 0
                            End If
                        End If

                        drNuevo = Me.mdtEtiquetas.NewRow

                        drNuevo("IDCliente") = drvAux("ReferenciaProveedor")
                        If Length(drvAux("ReferenciaProveedor")) > 0 Then drNuevo("IDClienteV") = "V" & drvAux("ReferenciaProveedor")
                        drNuevo("DescCliente") = drvAux("DescCliente")
                        ' Nz replaces a null NivelPlano with 0 here, unlike the non-picking
                        ' format, which copies it as is.
                        drNuevo("DescArticulo") = Nz(drvAux("NivelPlano"), 0)

                        drNuevo("RefCliente") = drvAux("RefCliente")
                        drNuevo("DescRefCliente") = drvAux("DescRefCliente")
                        If Length(drvAux("RefCliente")) > 0 Then drNuevo("ReferenciaCliente") = "P" & drvAux("RefCliente")
                        drNuevo("DescRefCliente") = drvAux("DescRefCliente")
                        'ponemos la cantidad del bulto en vez de la cantidad servida
                        drNuevo("CantidadET") = drvBultos("Cantidad")
                        drNuevo("CantidadETconQ") = "Q" & drvBultos("Cantidad")
                        drNuevo("Lote") = drvAux("NSerie")
                        If Length(drvAux("NSerie")) > 0 Then drNuevo("DescPais") = "H" & drvAux("NSerie")
                        drNuevo("FechaAlbaran") = drvAux("FechaAlta")
                        drNuevo("PedidoCliente") = drvAux("IDAlbaran")
                        drNuevo("ProvinciaEmpresa") = "N" & drvAux("IDAlbaran")
                        ' Weights are scaled by the package quantity instead of the served
                        ' quantity; PesoBruto 2 with a package of 5 gives 10.
                        drNuevo("PesoNeto") = drvAux("PesoNeto") * drvBultos("Cantidad")
                        drNuevo("PesoBruto") = drvAux("PesoBruto") * drvBultos("Cantidad")
                        drNuevo("ReferenciaProveedor") = drvAux("IDArticulo")
                        drNuevo("ReferenciaProveedorEA") = "EA" & drvAux("IDArticulo")
                        drNuevo("NumEtiqueta") = numEtiqueta
                        drNuevo("NumEtiquetaS") = "S" & Trim(Str(numEtiqueta))
                        drNuevo("Direccion") = drvAux("Direccion")
                        drNuevo("CodPostal") = drvAux("CodPostal")
                        drNuevo("Poblacion") = drvAux("Poblacion")
                        drNuevo("Provincia") = drvAux("Provincia")

                        drNuevo("Vacio") = False

                        ' The company header is not checked for Nothing here, unlike the
                        ' non-picking format 2.
                        If dtCabeceraEmpresa.Rows.Count > 0 Then
                            drNuevo("DescEmpresa") = dtCabeceraEmpresa.Rows(0).Item("DescEmpresa")
                            drNuevo("DireccionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Direccion")
                            drNuevo("CodPostalEmpresa") = dtCabeceraEmpresa.Rows(0).Item("CodPostal")
                            drNuevo("PoblacionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Poblacion")
                        End If

                        Me.mdtEtiquetas.Rows.Add(drNuevo)
                    Next
                End If
                ' Every package-less line appends its article, so an article checked on two lines
                ' appears twice in the list.
                If SinPacking Then
                    cadenaSinPacking = cadenaSinPacking & drvAux("IDArticulo") & ","
                End If
            Next
            ' Len returns an Integer that is read as a Boolean here: any non-empty list counts as
            ' true.
            If Len(cadenaSinPacking) Then
                ' Fixed message text for the package-less list; it is passed through Traslate when
                ' the message is shown.
                mensajeSinPacking = "Los siguientes Artículos no tienen generado ninguna lista de packing para los albaranes seleccionados."
                If Len(mensajeSinPacking) = 0 Then
                    mensajeSinPacking = "Lista sin packing."
                End If
                ' Removes the trailing comma; "A1,B2," becomes "A1,B2".
                cadenaSinPacking = Strings.Left(cadenaSinPacking, Len(cadenaSinPacking) - Len(","))
                ' The "|:|" pattern receives the translated message and the article list as
                ' separate arguments.
                ExpertisApp.GenerateMessage("|:|", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Traslate(mensajeSinPacking), cadenaSinPacking)
                Me.Grid.Focus()
            Else
                If Not mdtEtiquetas Is Nothing Then
                    If mdtEtiquetas.Rows.Count > 0 Then
                        Dim rptEtiquetasFormato2 As New Report("ETCB")
                        rptEtiquetasFormato2.ExportOptions.PromptUser = True
                        rptEtiquetasFormato2.DataSource = mdtEtiquetas
                        ExpertisApp.OpenReport(rptEtiquetasFormato2)

                    End If
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title())
            Me.Grid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Toolbar entry for format 4 built from CantidadMarca1 repetitions.
    ''' </summary>
    Private Sub GenerarEtiquetas4()
        GenerarEtiquetasFormato4(False)
    End Sub

    ''' <summary>
    ''' Toolbar entry for format 4 built from package rows.
    ''' </summary>
    Private Sub GenerarEtiquetas4Pack()
        GenerarEtiquetasFormato4(True)
    End Sub

    ''' <summary>
    ''' Shared flow for the 4-per-sheet report: validate the selection, clear the table, ask for the
    ''' start slot, build rows with the chosen builder, then open ET4EXP if any rows exist.
    ''' </summary>
    Private Sub GenerarEtiquetasFormato4(ByVal blnPicking As Boolean)
        If ValidarLineasSeleccionadas() Then
            'Limpiamos el dataTable de la etiqueta
            mdtEtiquetas = Nothing
            Dim frm As New frmPosicionEtiqueta4()
            frm.ShowDialog()

            Dim Posicion As Integer

            Posicion = frm.Posicion

            ' A position of -1 skips both builders and the report.
            If Posicion <> -1 Then
                If blnPicking Then
                    GenerarDatatableEtiquetas4Picking(Posicion)
                Else
                    GenerarDatatableEtiquetas4(Posicion)
                End If
                ' The padding rows alone make Rows.Count positive, so a non-zero position opens
                ' the report even when no label rows were built.
                If Not mdtEtiquetas Is Nothing AndAlso mdtEtiquetas.Rows.Count > 0 Then
                    Dim rptEtiquetasFormatoExp4 As New Report("ET4EXP")
                    rptEtiquetasFormatoExp4.ExportOptions.PromptUser = True
                    rptEtiquetasFormatoExp4.DataSource = mdtEtiquetas
                    ExpertisApp.OpenReport(rptEtiquetasFormatoExp4)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Genera etiquetas de formato 4 etiquetas por linea
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas4(ByVal Posicion As Integer)
        ' Fills mdtEtiquetas for ET4EXP: Posicion blank rows, then CantidadMarca1 copies of each
        ' checked line, each carrying the company header.
        Dim dtCheckedRecords As DataTable = Me.Grid.CheckedRecords

        Me.mdtEtiquetas = NewDatatableEtiquetas4()
        Dim drSeleccionados() As DataRow
        'Cabecera de la empresa
        Dim dtCabeceraEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

        'Meto elementos en blanco hasta llegar al punto desde el que he de empezar a imprimir
        For i As Integer = 0 To Posicion - 1
            Dim drNuevo As DataRow
            ' Padding row with only Vacio = 1 set; Posicion 3 adds three such rows, so the first
            ' label lands in the fourth slot.
            drNuevo = mdtEtiquetas.NewRow()
            drNuevo("Vacio") = 1
            Me.mdtEtiquetas.Rows.Add(drNuevo)
        Next

        ' Lines with CantidadMarca1 = 0 are excluded here; negative values pass the filter but the
        ' While loop produces no row for them.
        drSeleccionados = dtCheckedRecords.Select("CantidadMarca1<>0")
        For Each drSeleccionado As DataRow In drSeleccionados
            Dim drNuevo As DataRow
            ' Number of label copies for this line; each copy also carries CantidadMarca2 as its
            ' quantity.
            Dim CantidadMarca1 As Integer = drSeleccionado("CantidadMarca1")
            'Recorremos las lineas que vamos a mostrar
            Do While CantidadMarca1 >= 1
                drNuevo = mdtEtiquetas.NewRow
                drNuevo("IDAlbaran") = drSeleccionado("IDAlbaran")
                drNuevo("IDCliente") = drSeleccionado("IDCliente")
                drNuevo("DescCliente") = drSeleccionado("DescCliente")
                drNuevo("IDArticulo") = drSeleccionado("IDArticulo")
                drNuevo("DescArticulo") = drSeleccionado("DescArticulo")
                drNuevo("RefCliente") = drSeleccionado("RefCliente")
                drNuevo("DescRefCliente") = drSeleccionado("DescRefCliente")
                drNuevo("CantidadET") = drSeleccionado("CantidadMarca2") 'Cantidad Bulto
                drNuevo("Lote") = drSeleccionado("NSerie")
                drNuevo("Direccion") = drSeleccionado("Direccion")
                drNuevo("CodPostal") = drSeleccionado("CodPostal")
                drNuevo("Poblacion") = drSeleccionado("Poblacion")
                drNuevo("Provincia") = drSeleccionado("Provincia")
                drNuevo("DescPais") = drSeleccionado("DescPais")
                ' Marks a real label, as opposed to the padding rows set to 1.
                drNuevo("Vacio") = 0

                ' The company header comes from the same lookup as the other formats, but this
                ' format also copies its province, phone and fax.
                If Not dtCabeceraEmpresa Is Nothing AndAlso dtCabeceraEmpresa.Rows.Count > 0 Then
                    drNuevo("DescEmpresa") = dtCabeceraEmpresa.Rows(0).Item("DescEmpresa")
                    drNuevo("DireccionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Direccion")
                    drNuevo("CodPostalEmpresa") = dtCabeceraEmpresa.Rows(0).Item("CodPostal")
                    drNuevo("PoblacionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Poblacion")
                    drNuevo("ProvinciaEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Provincia")
                    drNuevo("TelefonoEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Telefono")
                    drNuevo("FaxEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Fax")
                End If

                Me.mdtEtiquetas.Rows.Add(drNuevo)

                CantidadMarca1 -= 1
            Loop
        Next
    End Sub


    ''' <summary>
    ''' Genera etiquetas de formato 4 etiquetas por linea del picking
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas4Picking(ByVal Posicion As Integer)
        ' Starts empty, so the Length test at the end is false when every checked line had
        ' packages.
        Dim cadenaSinPacking As String = String.Empty
        Dim AlbaranBulto As New AlbaranVentaBulto()
        Dim dtCheckedRecords As DataTable = Me.Grid.CheckedRecords
        ' Padding rows are added before the company header is fetched; the header is only needed
        ' by label rows.
        Me.mdtEtiquetas = NewDatatableEtiquetas4()

        'Meto elementos en blanco hasta llegar al punto desde el que he de empezar a imprimir
        For i As Integer = 0 To Posicion - 1
            Dim drNuevo As DataRow
            drNuevo = Me.mdtEtiquetas.NewRow
            drNuevo("Vacio") = 1
            Me.mdtEtiquetas.Rows.Add(drNuevo)
        Next

        Dim dtCabeceraEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

        ' Every checked row is visited; there is no CantidadMarca1 filter in the picking path,
        ' since the count comes from the packages.
        For Each drvAux As DataRow In dtCheckedRecords.Select()
            ' Packages for this shipment line, ordered by NEmbalaje descending, with one label per
            ' row.
            Dim dtBulto As DataTable = AlbaranBulto.Filter(New Engine.NumberFilterItem("IdLineaALbaran", drvAux("IDLineaAlbaran")), "NEmbalaje DESC", Nothing)
            Dim SinPacking As Boolean = True
            ' Rows.Count is read without a Nothing check on dtBulto.
            If dtBulto.Rows.Count > 0 Then
                SinPacking = False
                For Each drvBultos As DataRow In dtBulto.Rows
                    Dim drNuevo As DataRow
                    drNuevo = Me.mdtEtiquetas.NewRow

                    drNuevo("IDAlbaran") = drvAux("IDAlbaran")
                    drNuevo("IDCliente") = drvAux("IDCliente")
                    drNuevo("DescCliente") = drvAux("DescCliente")
                    drNuevo("IDArticulo") = drvAux("IDArticulo")
                    drNuevo("DescArticulo") = drvAux("DescArticulo")
                    drNuevo("RefCliente") = drvAux("RefCliente")
                    drNuevo("DescRefCliente") = drvAux("DescRefCliente")
                    'ponemos la cantidad del bulto en vez de la cantidad servida
                    drNuevo("CantidadET") = drvBultos("Cantidad")
                    drNuevo("Lote") = drvAux("NSerie")
                    drNuevo("Direccion") = drvAux("Direccion")
                    drNuevo("CodPostal") = drvAux("CodPostal")
                    drNuevo("Poblacion") = drvAux("Poblacion")
                    drNuevo("Provincia") = drvAux("Provincia")
                    drNuevo("DescPais") = drvAux("DescPais")
                    drNuevo("Vacio") = 0

                    If dtCabeceraEmpresa.Rows.Count > 0 Then
                        drNuevo("DescEmpresa") = dtCabeceraEmpresa.Rows(0).Item("DescEmpresa")
                        drNuevo("DireccionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Direccion")
                        drNuevo("CodPostalEmpresa") = dtCabeceraEmpresa.Rows(0).Item("CodPostal")
                        drNuevo("PoblacionEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Poblacion")
                        drNuevo("ProvinciaEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Provincia")
                        drNuevo("TelefonoEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Telefono")
                        drNuevo("FaxEmpresa") = dtCabeceraEmpresa.Rows(0).Item("Fax")
                    End If

                    Me.mdtEtiquetas.Rows.Add(drNuevo)
                Next
            End If
            ' The line still counts as package-less only when the Filter returned no rows.
            If SinPacking Then
                cadenaSinPacking = cadenaSinPacking & drvAux("IDArticulo") & ","
            End If
        Next
        ' The message is shown here, but the caller still opens ET4EXP afterwards if mdtEtiquetas
        ' has rows, including padding rows.
        If Length(cadenaSinPacking) Then
            MostrarListaSinPacking(cadenaSinPacking)
        End If
    End Sub

    ''' <summary>
    ''' Toolbar entry for format 8 built from CantidadMarca1 repetitions.
    ''' </summary>
    Private Sub GenerarEtiquetas8()
        GenerarEtiquetasFormato8(False)
    End Sub

    ''' <summary>
    ''' Toolbar entry for format 8 built from package rows.
    ''' </summary>
    Private Sub GenerarEtiquetas8Pack()
        GenerarEtiquetasFormato8(True)
    End Sub

    ''' <summary>
    ''' Shared flow for the 8-per-sheet report ET8EXP; it follows the format 4 wrapper but uses the
    ''' eight-slot position dialog.
    ''' </summary>
    Private Sub GenerarEtiquetasFormato8(ByVal blnPicking As Boolean)
        If ValidarLineasSeleccionadas() Then
            'Limpiamos el dataTable de la etiqueta
            mdtEtiquetas = Nothing
            Dim frm As New frmPosicionEtiqueta8()
            frm.ShowDialog()

            Dim Posicion As Integer

            Posicion = frm.Posicion

            ' A position of -1 skips building, opening the report and the final reset.
            If Posicion <> -1 Then
                If blnPicking Then
                    GenerarDatatableEtiquetas8Picking(Posicion)
                Else
                    GenerarDataTableEtiquetas8(Posicion)
                End If
                ' As with format 4, padding rows alone are enough to open the report.
                If Not mdtEtiquetas Is Nothing AndAlso mdtEtiquetas.Rows.Count > 0 Then
                    Dim rptEtiquetasFormatoExp8 As New Report("ET8EXP")
                    rptEtiquetasFormatoExp8.ExportOptions.PromptUser = True
                    rptEtiquetasFormatoExp8.DataSource = mdtEtiquetas
                    ExpertisApp.OpenReport(rptEtiquetasFormatoExp8)
                End If
                ' Drops the reference after the report is opened, so the label table is not kept
                ' on the form between actions.
                mdtEtiquetas = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Genera etiquetas de formato 8 etiquetas por linea
    ''' </summary>
    Private Sub GenerarDataTableEtiquetas8(ByVal Posicion As Integer)
        ' Builds the compact format 8 table with only article, customer, quantity, batch and date,
        ' and no address or company columns.
        Dim dtCheckedRecords As DataTable = Me.Grid.CheckedRecords
        Me.mdtEtiquetas = NewDatatableEtiquetas8()

        'Meto elementos en blanco hasta llegar al punto desde el que he de empezar a imprimir
        For i As Integer = 0 To Posicion - 1
            Dim drNuevo As DataRow
            drNuevo = Me.mdtEtiquetas.NewRow
            ' Padding row, as in format 4; its other columns stay null.
            drNuevo("Vacio") = 1
            Me.mdtEtiquetas.Rows.Add(drNuevo)
        Next
        'Recorremos las lineas que vamos a mostrar
        For Each drSeleccionado As DataRow In dtCheckedRecords.Rows
            Dim drNuevo As DataRow
            ' Every checked row is visited here, with no Select filter; a value of 0 or less
            ' simply yields no labels through the Do Until test.
            Dim CantidadMarca1 As Integer = drSeleccionado("CantidadMarca1")
            ' For example, CantidadMarca1 2 adds two identical rows for the line and then stops
            ' when the counter reaches 0.
            Do Until CantidadMarca1 < 1
                drNuevo = Me.mdtEtiquetas.NewRow

                drNuevo("IDAlbaran") = drSeleccionado("IDAlbaran")
                drNuevo("IDCliente") = drSeleccionado("IDCliente")
                drNuevo("DescCliente") = drSeleccionado("DescCliente")
                drNuevo("IDArticulo") = drSeleccionado("IDArticulo")
                drNuevo("DescArticulo") = drSeleccionado("DescArticulo")
                drNuevo("RefCliente") = drSeleccionado("RefCliente")
                drNuevo("DescRefCliente") = drSeleccionado("DescRefCliente")
                drNuevo("CantidadET") = drSeleccionado("CantidadMarca2") 'Cantidad Bulto
                drNuevo("Lote") = drSeleccionado("NSerie")

                ' This format reads FechaAlbaran, while format 2 fills the same column from
                ' FechaAlta.
                drNuevo("FechaAlbaran") = drSeleccionado("FechaAlbaran")

                drNuevo("Vacio") = 0

                Me.mdtEtiquetas.Rows.Add(drNuevo)

                CantidadMarca1 -= 1
            Loop
        Next
    End Sub

    ''' <summary>
    ''' Genera etiquetas de formato 8 etiquetas por linea del picking
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas8Picking(ByVal Posicion As Integer)
        ' Same package-driven pattern as the format 4 picking builder, but filling the compact
        ' format 8 columns.
        Dim cadenaSinPacking As String = String.Empty
        Dim AlbaranBulto As New AlbaranVentaBulto()
        Dim dtCheckedRecords As DataTable = Me.Grid.CheckedRecords
        Me.mdtEtiquetas = NewDatatableEtiquetas8()

        'Meto elementos en blanco hasta llegar al punto desde el que he de empezar a imprimir
        For i As Integer = 0 To Posicion - 1
            Dim drNuevo As DataRow
            drNuevo = Me.mdtEtiquetas.NewRow
            drNuevo("Vacio") = 1
            Me.mdtEtiquetas.Rows.Add(drNuevo)
        Next
        'Recorremos las lineas que vamos a mostrar
        For Each drvAux As DataRow In dtCheckedRecords.Select()
            ' One label per package row for the line, in descending NEmbalaje order.
            Dim dtBulto As DataTable = AlbaranBulto.Filter(New Engine.NumberFilterItem("IdLineaALbaran", drvAux("IDLineaAlbaran")), "NEmbalaje DESC", Nothing)
            Dim SinPacking As Boolean = True
            ' dtBulto is used without a Nothing check, as in the format 4 picking builder.
            If dtBulto.Rows.Count > 0 Then
                SinPacking = False
                For Each drvBultos As DataRow In dtBulto.Rows
                    Dim drNuevo As DataRow
                    drNuevo = Me.mdtEtiquetas.NewRow

                    drNuevo("IDAlbaran") = drvAux("IDAlbaran")
                    drNuevo("IDCliente") = drvAux("IDCliente")
                    drNuevo("DescCliente") = drvAux("DescCliente")
                    drNuevo("IDArticulo") = drvAux("IDArticulo")
                    drNuevo("DescArticulo") = drvAux("DescArticulo")
                    drNuevo("RefCliente") = drvAux("RefCliente")
                    drNuevo("DescRefCliente") = drvAux("DescRefCliente")
                    'ponemos la cantidad del bulto en vez de la cantidad servida
                    drNuevo("CantidadET") = drvBultos("Cantidad")
                    drNuevo("Lote") = drvAux("NSerie")

                    drNuevo("FechaAlbaran") = drvAux("FechaAlbaran")

                    drNuevo("Vacio") = 0

                    Me.mdtEtiquetas.Rows.Add(drNuevo)
                Next
            End If
            ' Package-less lines produce no label rows; only their article is listed.
            If SinPacking Then
                cadenaSinPacking = cadenaSinPacking & drvAux("IDArticulo") & ","
            End If
        Next
        ' Length returns a count that is read as a Boolean; any listed article shows the message
        ' before the caller opens ET8EXP.
        If Length(cadenaSinPacking) Then
            MostrarListaSinPacking(cadenaSinPacking)
        End If
    End Sub


    ''' <summary>
    ''' Column layout read by the ETCB report and by the simple format's ETS builder path. Some
    ''' columns, such as CantidadPalet, are added but never filled by the shown builders.
    ''' </summary>
    Private Function NewDataTableEtiquetas2() As DataTable
        Dim dtEtiquetas As New DataTable
        With dtEtiquetas
            .Columns.Add("IDCliente", GetType(String))
            .Columns.Add("IDClienteV", GetType(String))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("RefCliente", GetType(String))
            .Columns.Add("ReferenciaCliente", GetType(String))
            .Columns.Add("DescRefCliente", GetType(String))
            .Columns.Add("CantidadET", GetType(Double))
            .Columns.Add("CantidadPalet", GetType(Double))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("Vacio", GetType(Boolean))
            .Columns.Add("PesoNeto", GetType(Double))
            .Columns.Add("PesoBruto", GetType(Double))
            .Columns.Add("ReferenciaProveedor", GetType(String))
            .Columns.Add("ReferenciaProveedorEA", GetType(String))
            .Columns.Add("NumEtiqueta", GetType(Integer))
            .Columns.Add("NumEtiquetaS", GetType(String))
            .Columns.Add("CantidadETconQ", GetType(String))
            .Columns.Add("FechaAlbaran", GetType(DateTime))
            .Columns.Add("PedidoCliente", GetType(String))
            .Columns.Add("DescPais", GetType(String))
            .Columns.Add("Direccion", GetType(String))
            .Columns.Add("CodPostal", GetType(String))
            .Columns.Add("Poblacion", GetType(String))
            .Columns.Add("Provincia", GetType(String))
            .Columns.Add("DescEmpresa", GetType(String))
            .Columns.Add("DireccionEmpresa", GetType(String))
            .Columns.Add("CodPostalEmpresa", GetType(String))
            .Columns.Add("PoblacionEmpresa", GetType(String))
            .Columns.Add("ProvinciaEmpresa", GetType(String))
        End With
        Return dtEtiquetas
    End Function

    ''' <summary>
    ''' Column layout for ET4EXP; Vacio is an Integer flag, 1 for padding and 0 for labels.
    ''' </summary>
    Private Function NewDatatableEtiquetas4() As DataTable
        Dim dt As New DataTable()
        With dt
            .Columns.Add("IDAlbaran", GetType(String))
            .Columns.Add("IDCliente", GetType(String))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("RefCliente", GetType(String))
            .Columns.Add("DescRefCliente", GetType(String))
            .Columns.Add("CantidadET", GetType(Double))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("Vacio", GetType(Integer))
            .Columns.Add("Direccion", GetType(String))
            .Columns.Add("CodPostal", GetType(String))
            .Columns.Add("Poblacion", GetType(String))
            .Columns.Add("Provincia", GetType(String))
            .Columns.Add("DescPais", GetType(String))
            .Columns.Add("DescEmpresa", GetType(String))
            .Columns.Add("DireccionEmpresa", GetType(String))
            .Columns.Add("CodPostalEmpresa", GetType(String))
            .Columns.Add("PoblacionEmpresa", GetType(String))
            .Columns.Add("ProvinciaEmpresa", GetType(String))
            .Columns.Add("TelefonoEmpresa", GetType(String))
            .Columns.Add("FaxEmpresa", GetType(String))
        End With
        Return dt
    End Function

    ''' <summary>
    ''' Column layout for ET8EXP and for the simple format: identifiers, quantity, batch, date and
    ''' the Vacio flag.
    ''' </summary>
    Private Function NewDatatableEtiquetas8() As DataTable
        Dim dt As New DataTable()
        With dt
            .Columns.Add("IDAlbaran", GetType(String))
            .Columns.Add("IDCliente", GetType(String))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("RefCliente", GetType(String))
            .Columns.Add("DescRefCliente", GetType(String))
            .Columns.Add("CantidadET", GetType(Double))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("FechaAlbaran", GetType(DateTime))
            .Columns.Add("Vacio", GetType(Integer))
        End With
        Return dt
    End Function

#End Region

    ' ******************************************************************
#Region " Auxiliares "
    ' ******************************************************************

    Private Function ValidarLineasSeleccionadas() As Boolean
        ' Any count other than zero passes; the sheet wrappers call this before clearing
        ' mdtEtiquetas or opening a dialog.
        If Me.Grid.CheckedRecordsCount <> 0 Then
            Return True
        Else
            ' The message is shown with the default buttons and title, unlike the format 2
            ' actions.
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.")
            Return False
        End If
    End Function

    ' ******************************************************************
    ''' <summary>
    ''' Muestra el mensaje de error relativo a la lista de artículos sin packing definida.
    ''' </summary>
    ''' <param name="listaSinPacking">Relación de Artículos sin packing.</param>
    ''' <remarks></remarks>
    Private Sub MostrarListaSinPacking(ByVal listaSinPacking As String)
        Dim mensaje As String
        mensaje = ExpertisApp.Traslate("Los siguientes Artículos no tienen generado ninguna lista de packing para los albaranes seleccionados.")
        ' Expects the list to end with a comma; "A1,B2," is cut to "A1,B2". An input shorter than
        ' one character would give Left a negative length.
        listaSinPacking = Strings.Left(listaSinPacking, Len(listaSinPacking) - Len(","))
        ' The translated message and the trimmed list fill the "|:|" pattern as separate
        ' arguments.
        ExpertisApp.GenerateMessage("|:|", MessageBoxButtons.OK, MessageBoxIcon.Information, mensaje, listaSinPacking)
    End Sub

#End Region


#Region " Connect Toolbar Module Handlers "

    ''' <summary>
    ''' Toolbar actions are registered only at run time; in the designer the Load handler does
    ''' nothing.
    ''' </summary>
    Protected Overridable Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadToolbarActions()
        End If
    End Sub

    ''' <summary>
    ''' Registers the seven label actions in order on the form's action toolbar, all with the same
    ''' icon. The format 2 actions point straight at their builders, and the others go through the
    ''' position-dialog wrappers.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()

        Me.FormActions.Add("Generar Formato Etiquetas Simple", AddressOf GenerarEtiquetasFormatoSimple, ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Me.FormActions.Add("Generar Formato 2 Etiquetas", AddressOf GenerarDatatableEtiquetas2, ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Me.FormActions.Add("Generar Formato 2 Etiquetas(Packing)", AddressOf GenerarDatatableEtiquetas2Picking, ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Me.FormActions.Add("Generar Formato 4 Etiquetas", AddressOf GenerarEtiquetas4, ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Me.FormActions.Add("Generar Formato 4 Etiquetas(Packing)", AddressOf GenerarEtiquetas4Pack, ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Me.FormActions.Add("Generar Formato 8 Etiquetas", AddressOf GenerarEtiquetas8, ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
        Me.FormActions.Add("Generar Formato 8 Etiquetas(Packing)", AddressOf GenerarEtiquetas8Pack, ExpertisApp.GetIcon("xMovimStock.ico", Nothing))

    End Sub

    ''' <summary>
    ''' Runs before each grid query and narrows the result with the values of the search controls.
    ''' </summary>
    Protected Overridable Sub EtiExpedicion_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Shipment numbers are bounded as strings between the from and to selectors, so the range
        ' follows text comparison rather than numeric order.
        e.Filter.Add("NAlbaran", FilterOperator.GreaterThanOrEqual, Me.advAlbaranDesde.Value, FilterType.String)
        e.Filter.Add("NAlbaran", FilterOperator.LessThanOrEqual, Me.advAlbaranHasta.Value, FilterType.String)
        ' Dates are bounded inclusively between the from and to date boxes.
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, FilterType.Date)
        ' Customer and article are exact-match filters taken from the Text of their selectors.
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.String)
    End Sub

#End Region

End Class
