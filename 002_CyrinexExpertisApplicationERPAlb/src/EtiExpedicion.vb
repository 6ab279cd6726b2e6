' Turns the rows checked in the grid into label rows and sends them to one of four label reports:
' ETS, ETCB, ET4EXP or ET8EXP. The format 2 actions build and print in a single method. The
' simple, 4 and 8 actions go through a wrapper that asks for a start position, calls a builder and
' then prints. Builders and wrappers share the mdtEtiquetas field: the builder fills it, and the
' wrapper reads it and then sets it back to Nothing. Packing variants make one label per
' AlbaranVentaBulto row of each grid row, while the other variants repeat a grid row as many times
' as its CantidadMarca1 says.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class EtiExpedicion

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Const EMBALAJE As String = "Embalaje"
    Private Const CONTENEDOR As String = "Contenedor"
    Private mstrTipo As String
    ''' <summary>
    ''' Label table shared between a builder and the code that prints it; each builder replaces it
    ''' with a new table from NewDataTableEtiquetas2, NewDatatableEtiquetas4 or
    ''' NewDatatableEtiquetas8, so its columns depend on the last format built.
    ''' </summary>
    Private mdtEtiquetas As DataTable

    ''' <summary>
    ''' Simple format: checks that rows are marked, asks for a position with the eight-position
    ''' dialog, fills mdtEtiquetas through GenerarDataTableEtiquetas8 and prints it with report ETS
    ''' rather than ET8EXP.
    ''' </summary>
    Private Sub GenerarEtiquetasFormatoSimple()
        Dim Listado As Report
        Dim Driver As Boolean
        Dim PE As frmPosicionEtiqueta8
        Dim Posicion As Integer

        Driver = ExistenLineasMarcadas()
        If Driver Then
            mdtEtiquetas = Nothing

            'Comprobaremos que solo se puede seleccionar la posición desde 1 a 8 porque no tiene sentido el 
            'pedir el numero que le podra pasar directamente el usuario con el dialogo de impresión.
            'Si que tiene sentido pedir el contador inial que solo se usa una vez y que permite optimizar al
            'usuario desde donde le conviene imprimir(arranca el diálogo de impresión).

            PE = New frmPosicionEtiqueta8

            ' The dialog is modal, so Posicion is only read after the user closes it.
            PE.ShowDialog(Me)

            Posicion = PE.Posicion
            PE = Nothing
            ' A Posicion of -1 is taken as a cancel, and then nothing is built or printed.
            Driver = (Posicion <> -1)

            If Driver Then

                ' The builder reads Grid.CheckedRecords again by itself and writes its result into
                ' mdtEtiquetas instead of returning it.
                GenerarDataTableEtiquetas8(Posicion)

                ' Imprimimos el Report
                Driver = Not mdtEtiquetas Is Nothing
                ' The builder leaves mdtEtiquetas as Nothing when it finds no checked rows, so
                ' both the null check and the row count guard the report.
                If Driver Then
                    If mdtEtiquetas.Rows.Count > 0 Then
                        Listado = New Report("ETS")
                        Listado.ExportOptions.PromptUser = True
                        Listado.DataSource = mdtEtiquetas
                        ExpertisApp.OpenReport(Listado)
                    End If
                End If
                ' Cleared after printing so that a later action never sees labels left over from
                ' this one.
                mdtEtiquetas = Nothing
            End If

        Else
            ' Shown when ExistenLineasMarcadas finds no checked rows; the grid then gets the focus
            ' back.
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            Me.Grid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Format 2 with packing: for each checked row it reads that row's AlbaranVentaBulto rows and
    ''' makes one label for each, numbered from the row's barcode counter, then prints with report
    ''' ETCB. Nothing is printed when any checked row has no packing rows; a message lists the
    ''' IDArticulo values of those rows instead.
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas2Picking()
        Dim NumContador As Integer
        Dim z As String
        Dim x As String
        Dim drNewFields As DataRow
        Dim drPack As DataRow
        Dim drBulto As DataRow
        Dim dtLineaAbarBultos As DataTable
        Dim dtBulto As DataTable
        Dim oContador As New Contador
        Dim oLineaAbarBultos As New AlbaranVentaBulto
        Dim Listado As Report
        Dim Driver As Boolean
        Dim BultoYaGenerado As Boolean
        Dim oDatosEmpresa As DatosEmpresa
        Dim DTEmpresa As DataTable


        ' Unlike the wrapped formats, this action is called straight from the toolbar, so the
        ' check for marked rows happens here.
        dtBulto = Me.Grid.CheckedRecords

        Driver = (Not IsNothing(dtBulto)) AndAlso dtBulto.Rows.Count > 0

        If Driver Then

            Me.Grid.Update()

            'Sacamos los datos de la empresa
            mdtEtiquetas = NewDataTableEtiquetas2()
            oDatosEmpresa = New DatosEmpresa()
            ' Company data is read once; only its first row is copied onto the labels.
            DTEmpresa = oDatosEmpresa.Filter()

            For Each drBulto In dtBulto.Rows

                ' Packing rows of the grid row, sorted by NEmbalaje descending, so labels come out
                ' from the highest NEmbalaje down.
                dtLineaAbarBultos = oLineaAbarBultos.Filter(New NumberFilterItem("IdLineaALbaran", drBulto("IDLineaAlbaran")), "NEmbalaje DESC")

                ' Stays True only when the line has no packing rows; the check at the end uses it
                ' to collect rows that got no labels.
                BultoYaGenerado = True
                Driver = Not IsNothing(dtLineaAbarBultos) AndAlso dtLineaAbarBultos.Rows.Count > 0
                If Driver Then
                    BultoYaGenerado = False
                    For Each drPack In dtLineaAbarBultos.Rows
                        'Buscamos el contador del Bulto para poder pintar el código de barra en sus etiquetas
                        NumContador = 0
                        ' The counter is read and advanced once per packing row, so a row with
                        ' three packing rows uses three consecutive numbers.
                        If Length(drBulto("IdContCodBarras")) > 0 Then
                            Dim drContador As DataTable = oContador.SelOnPrimaryKey(drBulto("IdContCodBarras"))
                            If Not IsNothing(drContador) AndAlso drContador.Rows.Count > 0 Then
                                ' For example, a stored Contador of 41 gives this label 41 and
                                ' stores 42 at once through oContador.Update, before anything is
                                ' printed.
                                NumContador = drContador.Rows(0)("Contador")
                                'Le incrementamos una unidad al actual
                                drContador.Rows(0)("Contador") += 1
                                drContador = oContador.Update(drContador)
                            Else
                                'Asignamos el número de etiqueta a 0
                                NumContador = 0
                            End If

                        End If

                        'Generamos unas pegatinas de Picking standart sin ningú tipo de dato constatante
                        drNewFields = mdtEtiquetas.NewRow
                        ' IDCliente is filled from ReferenciaProveedor of the grid row, and
                        ' IDClienteV carries the same value with a V in front when it is not
                        ' empty.
                        drNewFields("IDCliente") = drBulto("ReferenciaProveedor")
                        If Length(drBulto("ReferenciaProveedor")) > 0 Then
                            drNewFields("IDClienteV") = "V" & drBulto("ReferenciaProveedor")
                        End If
                        drNewFields("DescCliente") = drBulto("DescCliente")
                        ' DescArticulo carries NivelPlano, with a null turned into 0 by Nz.
                        drNewFields("DescArticulo") = Nz(drBulto("NivelPlano"), 0)
                        drNewFields("RefCliente") = drBulto("RefCliente")
                        drNewFields("DescRefCliente") = drBulto("DescRefCliente")
                        If Length(drBulto("RefCliente")) > 0 Then
                            ' The P-prefixed copy is only written when RefCliente has text;
                            ' otherwise ReferenciaCliente stays null.
                            drNewFields("ReferenciaCliente") = "P" & drBulto("RefCliente")
                        End If

                        drNewFields("DescRefCliente") = drBulto("DescRefCliente")
                        ' The quantity comes from the packing row, not from the grid row, so each
                        ' label shows its own pack's amount.
                        drNewFields("CantidadET") = drPack("Cantidad")
                        drNewFields("CantidadETconQ") = "Q" & drPack("Cantidad")
                        drNewFields("Lote") = drBulto("NSerie")
                        If Length(drBulto("NSerie")) > 0 Then
                            ' DescPais carries NSerie with an H in front, and only when NSerie has
                            ' text.
                            drNewFields("DescPais") = "H" & drBulto("NSerie")
                        End If
                        drNewFields("FechaAlbaran") = drBulto("FechaAlta")
                        drNewFields("PedidoCliente") = drBulto("IDAlbaran")
                        ' ProvinciaEmpresa carries IDAlbaran with an N in front. The column keeps
                        ' that value because the company block below leaves ProvinciaEmpresa
                        ' unset.
                        drNewFields("ProvinciaEmpresa") = "N" & drBulto("IDAlbaran")
                        ' Weights are per-unit values times the pack quantity; for example,
                        ' PesoNeto 0.5 with Cantidad 12 gives 6.
                        drNewFields("PesoNeto") = drBulto("PesoNeto") * drPack("Cantidad")
                        drNewFields("PesoBruto") = drBulto("PesoBruto") * drPack("Cantidad")
                        drNewFields("ReferenciaProveedor") = drBulto("IDArticulo")
                        drNewFields("ReferenciaProveedorEA") = "EA" & drBulto("IDArticulo")
                        drNewFields("NumEtiqueta") = NumContador
                        ' Str puts a leading space before a positive number, which Trim removes:
                        ' 42 gives " 42", then "42", and the column gets "S42".
                        drNewFields("NumEtiquetaS") = "S" & Trim(Str(NumContador))

                        'Los datos de la entrega
                        drNewFields("Direccion") = drBulto("Direccion")
                        drNewFields("CodPostal") = drBulto("CodPostal")
                        drNewFields("Poblacion") = drBulto("Poblacion")
                        drNewFields("Provincia") = drBulto("Provincia")   'Se saca del clientedatosfiscales en la vista
                        drNewFields("Vacio") = False

                        'Los datos de la empresa
                        If DTEmpresa.Rows.Count > 0 Then
                            drNewFields("DescEmpresa") = DTEmpresa.Rows(0)("DescEmpresa")
                            drNewFields("DireccionEmpresa") = DTEmpresa.Rows(0)("Direccion")
                            drNewFields("CodPostalEmpresa") = DTEmpresa.Rows(0)("CodPostal")
                            drNewFields("PoblacionEmpresa") = DTEmpresa.Rows(0)("Poblacion")
                        End If
                        mdtEtiquetas.Rows.Add(drNewFields)
                    Next
                End If

                'Nos quedamos con los packing que no tienen lista generada.
                If BultoYaGenerado Then
                    ' Collects the IDArticulo of each row without packing rows as a comma-ended
                    ' list, for example "A1,B2,".
                    z = z & drBulto("IDArticulo") & ","
                End If
            Next

            ' Len returns an Integer that is read as a Boolean: any non-zero length counts as
            ' True. A z that was never assigned has length 0.
            If Len(z) Then

                x = "Los siguientes Artículos no tienen generado ninguna lista de packing para los albaranes seleccionados."

                If Len(x) = 0 Then x = "Lista sin packing."

                ' Drops the trailing comma, so "A1,B2," becomes "A1,B2".
                z = Strings.Left(z, Len(z) - Len(","))

                ' In this branch no report is printed, even for rows that did get labels. Counters
                ' already advanced in the loop stay advanced.
                ExpertisApp.GenerateMessage("|:|", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Traslate(x), z)
                Me.Grid.Focus()

            Else

                ' Imprimimos el Report
                Driver = Not mdtEtiquetas Is Nothing
                If Driver Then
                    If mdtEtiquetas.Rows.Count > 0 Then
                        ' Same report as the non-packing format 2, so both builders must keep the
                        ' NewDataTableEtiquetas2 columns.
                        Listado = New Report("ETCB")
                        Listado.ExportOptions.PromptUser = True
                        Listado.DataSource = mdtEtiquetas
                        ExpertisApp.OpenReport(Listado)
                    End If
                End If
            End If

        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            Me.Grid.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Format 2 without packing: each checked row with a non-zero CantidadMarca1 becomes that many
    ''' labels, each with its own counter number, and the result is printed with report ETCB.
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas2()
        Dim Listado As Report
        Dim dr As DataRow
        Dim drNew As DataRow
        Dim i, Multiplicador, NumContador As Integer
        Dim oContador As New Contador
        Dim Driver As Boolean
        Dim dt As DataTable
        Dim dtContador As DataTable
        Dim drEtiquetas() As DataRow
        Dim oDatosEmpresa As DatosEmpresa
        Dim DTEmpresa As DataTable

        dt = Me.Grid.CheckedRecords 'Esto hay que hacerlo por los checks y con el contador de lineas de entrada
        ' Checked here and not through ExistenLineasMarcadas, because the toolbar calls this
        ' method directly.
        Driver = Not IsNothing(dt) AndAlso dt.Rows.Count > 0

        If Driver Then

            Me.Grid.Update()
            mdtEtiquetas = NewDataTableEtiquetas2()

            'Agarramos los datos de la empresa
            oDatosEmpresa = New DatosEmpresa()
            DTEmpresa = oDatosEmpresa.Filter()

            ' Rows whose CantidadMarca1 is 0 are left out before the loop and give no labels.
            drEtiquetas = dt.Select("CantidadMarca1<>0")
            For i = 0 To drEtiquetas.Length - 1
                dr = drEtiquetas(i)
                '**********************************************
                'Bucle de generación en función del CantidadMarca1 que es la que tiene el número de etiquetas del bulto
                'Cargamos la cantidad de etiquetas a imprimir
                Multiplicador = CInt(dr("CantidadMarca1"))
                ' For example, CantidadMarca1 = 3 runs the loop three times: three identical label
                ' rows, apart from the counter number, which rises by one on each pass.
                While Multiplicador >= 1
                    'Buscamos el contador del Bulto para poder pintar el código de barra en sus etiquetas
                    NumContador = 0
                    If Length(dr("IdContCodBarras")) > 0 Then
                        ' The counter row is read again on every pass, so each label sees the
                        ' value stored by the pass before it.
                        dtContador = oContador.SelOnPrimaryKey(dr("IdContCodBarras"))
                        If Not IsNothing(dtContador) AndAlso dtContador.Rows.Count > 0 Then
                            NumContador = dtContador.Rows(0)("Contador")
                            'Le incrementamos una unidad al actual
                            dtContador.Rows(0)("Contador") += 1
                            ' The new counter value is saved right away, one update per label, not
                            ' once at the end.
                            dtContador = oContador.Update(dtContador)
                        End If
                    End If

                    'Generamos unas pegatinas standart tipo picking con 2 etiquetas por paglete.
                    drNew = mdtEtiquetas.NewRow
                    drNew("IDCliente") = dr("ReferenciaProveedor")
                    If Length(dr("ReferenciaProveedor")) > 0 Then
                        drNew("IDClienteV") = "V" & dr("ReferenciaProveedor")
                    End If
                    drNew("DescCliente") = dr("DescCliente")
                    ' Here NivelPlano is copied without Nz, so a null stays null in DescArticulo.
                    drNew("DescArticulo") = dr("NivelPlano")
                    drNew("RefCliente") = dr("RefCliente")
                    drNew("DescRefCliente") = dr("DescRefCliente")
                    If Length(dr("RefCliente")) > 0 Then
                        drNew("ReferenciaCliente") = "P" & dr("RefCliente")
                    End If
                    drNew("DescRefCliente") = dr("DescRefCliente")
                    ' CantidadMarca2 is the quantity printed on each label, and it also multiplies
                    ' the weights below.
                    drNew("CantidadET") = dr("CantidadMarca2")
                    drNew("CantidadETconQ") = "Q" & dr("CantidadMarca2")
                    drNew("Lote") = dr("NSerie")
                    If Length(dr("NSerie")) > 0 Then
                        drNew("DescPais") = "H" & dr("NSerie")
                    End If
                    drNew("FechaAlbaran") = dr("FechaAlta")
                    drNew("PedidoCliente") = dr("IDAlbaran")
                    drNew("ProvinciaEmpresa") = "N" & dr("IDAlbaran")
                    ' For example, PesoBruto 1.2 with CantidadMarca2 5 gives 6 on every copy of
                    ' the label.
                    drNew("PesoNeto") = dr("PesoNeto") * dr("CantidadMarca2")
                    drNew("PesoBruto") = dr("PesoBruto") * dr("CantidadMarca2")
                    drNew("ReferenciaProveedor") = dr("IDArticulo")
                    drNew("ReferenciaProveedorEA") = "EA" & dr("IDArticulo")
                    drNew("NumEtiqueta") = NumContador
                    drNew("NumEtiquetaS") = "S" & Trim(Str(NumContador))

                    'Los datos de la entrega
                    drNew("Direccion") = dr("Direccion")
                    drNew("CodPostal") = dr("CodPostal")
                    drNew("Poblacion") = dr("Poblacion")
                    drNew("Provincia") = dr("Provincia")                'Se saca del clientedatosfiscales en la vista
                    drNew("Vacio") = False

                    'Los datos de la empresa
                    If Not IsNothing(DTEmpresa) AndAlso DTEmpresa.Rows.Count > 0 Then
                        drNew("DescEmpresa") = DTEmpresa.Rows(0)("DescEmpresa")
                        drNew("DireccionEmpresa") = DTEmpresa.Rows(0)("Direccion")
                        drNew("CodPostalEmpresa") = DTEmpresa.Rows(0)("CodPostal")
                        drNew("PoblacionEmpresa") = DTEmpresa.Rows(0)("Poblacion")
                    End If

                    mdtEtiquetas.Rows.Add(drNew)
                    Multiplicador = Multiplicador - 1
                End While
            Next
            ' Imprimimos el Report
            Driver = Not mdtEtiquetas Is Nothing
            If Driver Then
                If mdtEtiquetas.Rows.Count > 0 Then
                    ' Printed straight from here; this method has no start-position dialog and
                    ' leaves mdtEtiquetas filled afterwards.
                    Listado = New Report("ETCB")
                    Listado.ExportOptions.PromptUser = True
                    Listado.DataSource = mdtEtiquetas
                    ExpertisApp.OpenReport(Listado)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            Me.Grid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Format 4 with packing: pads the table with blank rows to reach the chosen start position,
    ''' then adds one label per packing row of each checked row. Rows without packing rows are
    ''' reported in a message, and the labels built are still left in mdtEtiquetas for the caller to
    ''' print.
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas4Picking(ByVal Posicion As Integer)
        Dim i As Integer
        Dim x As String
        Dim nFilvacios As Integer
        Dim dr As DataRow
        Dim drNew As DataRow
        Dim drNewFields As DataRow
        Dim drPack As DataRow
        Dim dtPacking As DataTable
        Dim oPacking As New AlbaranVentaBulto
        Dim Valor As String
        Dim Driver As Boolean
        Dim dt As DataTable
        Dim dr4 As DataRow()
        Dim oDatosEmpresa As DatosEmpresa
        Dim DTEmpresa As DataTable

        dt = Me.Grid.CheckedRecords 'Esto hay que hacerlo por los checks y con el contador de lineas de entrada

        Driver = Not IsNothing(dt) AndAlso dt.Rows.Count > 0

        If Driver Then
            Me.Grid.Update()

            ' Replaces whatever mdtEtiquetas held; with no checked rows the field keeps the
            ' Nothing the wrapper set.
            mdtEtiquetas = NewDatatableEtiquetas4()
            ' The loop below runs from 0 to Posicion - 1, so it adds Posicion blank rows; for
            ' example, Posicion 3 runs for i = 0, 1 and 2.
            nFilvacios = Posicion - 1

            For i = 0 To nFilvacios
                drNew = mdtEtiquetas.NewRow
                ' Vacio = 1 marks a blank row in this table, whose Vacio column is an Integer.
                drNew("Vacio") = 1
                mdtEtiquetas.Rows.Add(drNew)
            Next

            'Agarramos los datos de la empresa
            oDatosEmpresa = New DatosEmpresa()
            DTEmpresa = oDatosEmpresa.Filter()

            ' Select without a filter returns every row of the checked-records table.
            dr4 = dt.Select()

            ' i is reused from the padding loop, so it must be reset before walking the rows.
            i = 0
            While i <= dr4.Length - 1

                dr = dr4(i)
                ' One label per packing row, in descending NEmbalaje order.
                dtPacking = oPacking.Filter(New NumberFilterItem("IdLineaALbaran", dr("IDLineaAlbaran")), "NEmbalaje DESC")
                ' Driver now means "this row has no packing rows" and is cleared as soon as any
                ' are found.
                Driver = True
                If Not IsNothing(dtPacking) AndAlso dtPacking.Rows.Count > 0 Then
                    Driver = False
                    For Each drPack In dtPacking.Rows
                        'Generamos unas pegatinas standart de 4 etiquetas
                        drNewFields = mdtEtiquetas.NewRow
                        drNewFields("IDAlbaran") = dr("IDAlbaran")
                        drNewFields("IDCliente") = dr("IDCliente")
                        drNewFields("DescCliente") = dr("DescCliente")
                        drNewFields("IDArticulo") = dr("IDArticulo")
                        drNewFields("DescArticulo") = dr("DescArticulo")
                        drNewFields("RefCliente") = dr("RefCliente")
                        drNewFields("DescRefCliente") = dr("DescRefCliente")
                        ' Quantity per label from the packing row, as in the format 2 packing
                        ' variant.
                        drNewFields("CantidadET") = drPack("Cantidad")
                        drNewFields("Lote") = dr("NSerie")

                        drNewFields("Direccion") = dr("Direccion")
                        drNewFields("CodPostal") = dr("CodPostal")
                        drNewFields("Poblacion") = dr("Poblacion")
                        drNewFields("Provincia") = dr("Provincia")   'Se saca del clientedatosfiscales en la vista
                        drNewFields("DescPais") = dr("DescPais")
                        drNewFields("Vacio") = 0
                        ' Copies the full company block, phone and fax included; there is no null
                        ' check on DTEmpresa here.
                        If DTEmpresa.Rows.Count > 0 Then
                            drNewFields("DescEmpresa") = DTEmpresa.Rows(0)("DescEmpresa")
                            drNewFields("DireccionEmpresa") = DTEmpresa.Rows(0)("Direccion")
                            drNewFields("CodPostalEmpresa") = DTEmpresa.Rows(0)("CodPostal")
                            drNewFields("PoblacionEmpresa") = DTEmpresa.Rows(0)("Poblacion")
                            drNewFields("ProvinciaEmpresa") = DTEmpresa.Rows(0)("Provincia")
                            drNewFields("TelefonoEmpresa") = DTEmpresa.Rows(0)("Telefono")
                            drNewFields("FaxEmpresa") = DTEmpresa.Rows(0)("Fax")
                        End If
                        mdtEtiquetas.Rows.Add(drNewFields)
                    Next
                End If

                'Nos quedamos con los packing que no tienen lista generada.
                If Driver Then
                    ' Builds the comma-ended list of IDArticulo values for rows without packing.
                    x = x & dr("IDArticulo") & ","
                End If

                ' Manual step of the While loop; leaving it out would loop forever on the first
                ' row.
                i += 1

            End While

            ' Non-zero length of the list counts as True.
            If Len(x) Then
                Valor = "Los siguientes Artículos no tienen generado ninguna lista de packing para los albaranes seleccionados."

                If Len(Valor) = 0 Then Valor = "Lista sin packing."

                x = Strings.Left(x, Len(x) - Len(","))

                ' Only a message: the labels already added stay in mdtEtiquetas, and
                ' GenerarEtiquetasFormato4 prints them after this returns.
                ExpertisApp.GenerateMessage("|:|", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Traslate(Valor), x)
                Me.Grid.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Format 4 without packing: pads to the start position, then repeats each checked row with a
    ''' non-zero CantidadMarca1 that many times, using CantidadMarca2 as the label quantity. The
    ''' caller prints the result.
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas4(ByVal Posicion As Integer)
        Dim drNew As DataRow
        Dim dr As DataRow
        Dim dt As DataTable
        Dim i, nFilvacios, Multiplicador As Integer
        Dim drEtiquetas() As DataRow
        Dim oDatosEmpresa As DatosEmpresa
        Dim DTEmpresa As DataTable

        dt = Me.Grid.CheckedRecords

        If (Not IsNothing(dt)) AndAlso dt.Rows.Count > 0 Then

            Me.Grid.Update()
            ' The table is replaced only when rows are checked; otherwise the field keeps whatever
            ' the wrapper set.
            mdtEtiquetas = NewDatatableEtiquetas4()

            'Agarramos los datos de la empresa
            oDatosEmpresa = New DatosEmpresa()
            DTEmpresa = oDatosEmpresa.Filter()

            ' As in the packing variant, Posicion 2 gives i = 0 and 1, so two blank rows come
            ' before the first label.
            nFilvacios = Posicion - 1

            For i = 0 To nFilvacios
                drNew = mdtEtiquetas.NewRow
                drNew("Vacio") = 1
                mdtEtiquetas.Rows.Add(drNew)
            Next

            ' Zero counts are filtered out before the loop.
            drEtiquetas = dt.Select("CantidadMarca1<>0")
            For i = 0 To drEtiquetas.Length - 1
                dr = drEtiquetas(i)
                'Dependerá de la etiqueta a generar ( por ejemplo si son 8 del mismo artículo le pondremos este tocho
                Multiplicador = CInt(dr("CantidadMarca1"))
                While Multiplicador >= 1
                    'Generamos unas pegatinas standart de 4 etiquetas
                    drNew = mdtEtiquetas.NewRow
                    drNew("IDAlbaran") = dr("IDAlbaran")
                    drNew("IDCliente") = dr("IDCliente")
                    drNew("DescCliente") = dr("DescCliente")
                    drNew("IDArticulo") = dr("IDArticulo")
                    drNew("DescArticulo") = dr("DescArticulo")
                    drNew("RefCliente") = dr("RefCliente")
                    drNew("DescRefCliente") = dr("DescRefCliente")
                    ' CantidadMarca2 gives the quantity on each copy, while CantidadMarca1 only
                    ' decides how many copies there are.
                    drNew("CantidadET") = dr("CantidadMarca2")
                    drNew("Lote") = dr("NSerie")
                    drNew("Direccion") = dr("Direccion")
                    drNew("CodPostal") = dr("CodPostal")
                    drNew("Poblacion") = dr("Poblacion")
                    drNew("Provincia") = dr("Provincia")   'Se saca del clientedatosfiscales en la vista
                    drNew("DescPais") = dr("DescPais")
                    drNew("Vacio") = 0
                    ' Company columns stay null when no company row is found.
                    If Not IsNothing(DTEmpresa) AndAlso DTEmpresa.Rows.Count > 0 Then
                        drNew("DescEmpresa") = DTEmpresa.Rows(0)("DescEmpresa")
                        drNew("DireccionEmpresa") = DTEmpresa.Rows(0)("Direccion")
                        drNew("CodPostalEmpresa") = DTEmpresa.Rows(0)("CodPostal")
                        drNew("PoblacionEmpresa") = DTEmpresa.Rows(0)("Poblacion")
                        drNew("ProvinciaEmpresa") = DTEmpresa.Rows(0)("Provincia")
                        drNew("TelefonoEmpresa") = DTEmpresa.Rows(0)("Telefono")
                        drNew("FaxEmpresa") = DTEmpresa.Rows(0)("Fax")
                    End If

                    mdtEtiquetas.Rows.Add(drNew)
                    Multiplicador = Multiplicador - 1
                End While
            Next
        Else
            ' Reached only if the checked rows vanish between the wrapper's check and this read.
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            Me.Grid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared path for both format 4 actions: checks for marked rows, asks for a start position in
    ''' the four-position dialog, lets blnPicking choose the builder, prints mdtEtiquetas with
    ''' report ET4EXP and then clears it.
    ''' </summary>
    Private Sub GenerarEtiquetasFormato4(ByVal blnPicking As Boolean)
        Dim Listado As Report
        Dim Driver As Boolean
        Dim PE As frmPosicionEtiqueta4
        Dim Posicion As Integer

        Driver = ExistenLineasMarcadas()

        If Driver Then

            ' Cleared first, so a builder that makes no table cannot leave an old one to be
            ' printed.
            mdtEtiquetas = Nothing

            PE = New frmPosicionEtiqueta4
            ' Modal; the position is read once the dialog closes.
            PE.ShowDialog(Me)

            Posicion = PE.Posicion
            ' -1 from the dialog stops everything, and nothing is printed.
            Driver = Posicion <> -1

            If Driver Then
                ' True picks the packing builder, which makes labels from packing rows; False
                ' repeats rows by CantidadMarca1.
                If blnPicking Then
                    GenerarDatatableEtiquetas4Picking(Posicion)
                Else
                    GenerarDatatableEtiquetas4(Posicion)
                End If

                ' Imprimimos el Report
                If (Not mdtEtiquetas Is Nothing) AndAlso mdtEtiquetas.Rows.Count > 0 Then
                    ' Printed even after the packing builder has shown its list of rows without
                    ' packing, as long as some rows exist; the blank padding rows alone are
                    ' enough.
                    Listado = New Report("ET4EXP")
                    Listado.ExportOptions.PromptUser = True
                    Listado.DataSource = mdtEtiquetas
                    ExpertisApp.OpenReport(Listado)
                End If
                ' Reset so the next action starts from Nothing.
                mdtEtiquetas = Nothing
            End If

        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            Me.Grid.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Toolbar entry for format 4 without packing.
    ''' </summary>
    Private Sub GenerarEtiquetas4()
        GenerarEtiquetasFormato4(False)
    End Sub
    ''' <summary>
    ''' Toolbar entry for format 4 with packing rows.
    ''' </summary>
    Private Sub GenerarEtiquetas4Pack()
        GenerarEtiquetasFormato4(True)
    End Sub

    ''' <summary>
    ''' Format 8 with packing: pads to the start position and adds one short label per packing row
    ''' of each checked row, with no delivery or company columns. Rows without packing rows are
    ''' listed in a message, and the table is still left for the caller to print.
    ''' </summary>
    Private Sub GenerarDatatableEtiquetas8Picking(ByVal Posicion As Integer)
        Dim i, NelementosVagos As Integer
        Dim x As String
        Dim drNew As DataRow
        Dim drNewFields As DataRow
        Dim dr As DataRow
        Dim drPack As DataRow
        Dim dtPacking As DataTable
        Dim oPacking As New AlbaranVentaBulto
        Dim Valor As String
        Dim Driver As Boolean
        Dim dt As DataTable
        Dim dr4 As DataRow()
        Dim oDatosEmpresa As DatosEmpresa
        Dim DTEmpresa As DataTable

        dt = Me.Grid.CheckedRecords 'Esto hay que hacerlo por los checks y con el contador de lineas de entrada

        Driver = (Not IsNothing(dt)) AndAlso dt.Rows.Count > 0

        If Driver Then

            Me.Grid.Update()
            mdtEtiquetas = NewDatatableEtiquetas8()
            ' For example, Posicion 4 adds four blank rows, for i = 0 to 3.
            NelementosVagos = Posicion - 1

            For i = 0 To NelementosVagos
                drNew = mdtEtiquetas.NewRow
                drNew("Vacio") = 1
                mdtEtiquetas.Rows.Add(drNew)
            Next

            'Agarramos los datos de la empresa
            oDatosEmpresa = New DatosEmpresa()
            DTEmpresa = oDatosEmpresa.Filter()

            ' Every checked row is visited, including rows whose CantidadMarca1 is 0, because
            ' packing rows drive this variant.
            dr4 = dt.Select()
            For i = 0 To dr4.Length - 1

                dr = dr4(i)
                dtPacking = oPacking.Filter(New NumberFilterItem("IdLineaALbaran", dr("IDLineaAlbaran")), "NEmbalaje DESC")
                ' True until a packing row is found; rows still True at the end go into the
                ' message list.
                Driver = True
                If Not IsNothing(dtPacking) AndAlso dtPacking.Rows.Count > 0 Then
                    Driver = False
                    For Each drPack In dtPacking.Rows
                        'Generamos unas pegatinas de Picking standart sin ningú tipo de dato constatante
                        drNewFields = mdtEtiquetas.NewRow
                        drNewFields("IDAlbaran") = dr("IDAlbaran")
                        drNewFields("IDCliente") = dr("IDCliente")
                        drNewFields("DescCliente") = dr("DescCliente")
                        drNewFields("IDArticulo") = dr("IDArticulo")
                        drNewFields("DescArticulo") = dr("DescArticulo")
                        drNewFields("RefCliente") = dr("RefCliente")
                        drNewFields("DescRefCliente") = dr("DescRefCliente")
                        drNewFields("CantidadET") = drPack("Cantidad")
                        drNewFields("Lote") = dr("NSerie")
                        ' The date comes from the FechaAlbaran column, where the format 2 builders
                        ' read FechaAlta.
                        drNewFields("FechaAlbaran") = dr("FechaAlbaran")
                        drNewFields("Vacio") = 0
                        mdtEtiquetas.Rows.Add(drNewFields)
                    Next
                End If

                'Nos quedamos con los packing que no tienen lista generada.
                If Driver Then
                    ' Comma-ended list, trimmed of its last comma before it is shown.
                    x = x & dr("IDArticulo") & ","
                End If
            Next

            If Len(x) Then

                Valor = "Los siguientes Artículos no tienen generado ninguna lista de packing para los albaranes seleccionados."
                If Len(Valor) = 0 Then Valor = "Lista sin packing."

                x = Strings.Left(x, Len(x) - Len(","))

                ' Message only; the caller still prints whatever rows were built.
                ExpertisApp.GenerateMessage("|:|", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Traslate(Valor), x)
                Me.Grid.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Format 8 without packing, also used by the simple format: pads to the start position, then
    ''' repeats each checked row CantidadMarca1 times with CantidadMarca2 as the quantity.
    ''' </summary>
    Private Sub GenerarDataTableEtiquetas8(ByVal Posicion As Integer)
        Dim i, NelementosVagos As Integer
        Dim drNew As DataRow
        Dim dr As DataRow
        Dim dt As DataTable
        Dim Multiplicador As Integer

        dt = Me.Grid.CheckedRecords 'Esto hay que hacerlo por los checks y con el contador de lineas de entrada

        If (Not IsNothing(dt)) AndAlso dt.Rows.Count > 0 Then
            Me.Grid.Update()
            mdtEtiquetas = NewDatatableEtiquetas8()
            NelementosVagos = Posicion - 1

            For i = 0 To NelementosVagos
                drNew = mdtEtiquetas.NewRow
                drNew("Vacio") = 1
                mdtEtiquetas.Rows.Add(drNew)
            Next

            ' There is no CantidadMarca1 filter here: a row with 0 or less makes no labels,
            ' because the While condition fails at once.
            For Each dr In dt.Rows
                ' CInt rounds the stored value to a whole count of labels; a 0 gives none.
                Multiplicador = CInt(dr("CantidadMarca1"))
                While Multiplicador >= 1
                    'Generamos unas pegatinas standart de 8 etiquetas
                    drNew = mdtEtiquetas.NewRow
                    drNew("IDAlbaran") = dr("IDAlbaran")
                    drNew("IDCliente") = dr("IDCliente")
                    drNew("DescCliente") = dr("DescCliente")
                    drNew("IDArticulo") = dr("IDArticulo")
                    drNew("DescArticulo") = dr("DescArticulo")
                    drNew("RefCliente") = dr("RefCliente")
                    drNew("DescRefCliente") = dr("DescRefCliente")
                    drNew("CantidadET") = dr("CantidadMarca2")
                    drNew("Lote") = dr("NSerie")
                    ' Only the columns of NewDatatableEtiquetas8 are filled; the ET8EXP and ETS
                    ' reports get no address or company data from this builder.
                    drNew("FechaAlbaran") = dr("FechaAlbaran")
                    drNew("Vacio") = 0
                    mdtEtiquetas.Rows.Add(drNew)
                    Multiplicador = Multiplicador - 1
                End While
            Next
        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            Me.Grid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared path for both format 8 actions: checks for marked rows, asks for a start position
    ''' with the eight-position dialog, picks the builder from blnPicking, prints with report ET8EXP
    ''' and clears mdtEtiquetas.
    ''' </summary>
    Private Sub GenerarEtiquetasFormato8(ByVal blnPicking As Boolean)
        Dim Listado As Report
        Dim Driver As Boolean
        Dim PE As frmPosicionEtiqueta8
        Dim Posicion As Integer

        Driver = ExistenLineasMarcadas()

        If Driver Then
            ' Cleared first, so a builder that makes no table leaves nothing to print.
            mdtEtiquetas = Nothing

            PE = New frmPosicionEtiqueta8
            PE.ShowDialog(Me)

            Posicion = PE.Posicion
            ' -1 from the dialog means cancel.
            Driver = Posicion <> -1

            If Driver Then
                If blnPicking Then
                    GenerarDatatableEtiquetas8Picking(Posicion)
                Else
                    GenerarDataTableEtiquetas8(Posicion)
                End If

                ' Imprimimos el Report
                If (Not mdtEtiquetas Is Nothing) AndAlso mdtEtiquetas.Rows.Count > 0 Then
                    ' The simple format uses the same builder as the non-packing branch here, but
                    ' a different report.
                    Listado = New Report("ET8EXP")
                    Listado.ExportOptions.PromptUser = True
                    Listado.DataSource = mdtEtiquetas
                    ExpertisApp.OpenReport(Listado)
                End If
                ' Reset after printing.
                mdtEtiquetas = Nothing
            End If

        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
            Me.Grid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Toolbar entry for format 8 with packing rows.
    ''' </summary>
    Private Sub GenerarEtiquetas8Pack()
        GenerarEtiquetasFormato8(True)
    End Sub

    ''' <summary>
    ''' Toolbar entry for format 8 without packing.
    ''' </summary>
    Private Sub GenerarEtiquetas8()
        GenerarEtiquetasFormato8(False)
    End Sub

    ''' <summary>
    ''' Columns read by report ETCB, for both format 2 builders. Several columns carry other data:
    ''' IDCliente holds ReferenciaProveedor, DescPais holds the H-prefixed NSerie and
    ''' ProvinciaEmpresa holds the N-prefixed IDAlbaran.
    ''' </summary>
    Private Function NewDataTableEtiquetas2() As DataTable
        Dim dt As New DataTable
        With dt
            .Columns.Add("IDCliente", GetType(String))
            .Columns.Add("IDClienteV", GetType(String))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("RefCliente", GetType(String))
            .Columns.Add("ReferenciaCliente", GetType(String))
            .Columns.Add("DescRefCliente", GetType(String))
            ' Double, so packing or CantidadMarca2 quantities keep their decimals.
            .Columns.Add("CantidadET", GetType(Double))
            .Columns.Add("CantidadPalet", GetType(Double))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            ' Boolean here, while the format 4 and 8 tables use an Integer Vacio; the format 2
            ' builders write False.
            .Columns.Add("Vacio", GetType(Boolean))
            .Columns.Add("PesoNeto", GetType(Double))
            .Columns.Add("PesoBruto", GetType(Double))
            .Columns.Add("ReferenciaProveedor", GetType(String))
            .Columns.Add("ReferenciaProveedorEA", GetType(String))
            ' Integer counter value, with its S-prefixed text in NumEtiquetaS.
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
        Return dt
    End Function

    ''' <summary>
    ''' Columns read by report ET4EXP; the Vacio rows added for the start position leave every other
    ''' column null.
    ''' </summary>
    Private Function NewDatatableEtiquetas4() As DataTable
        Dim dt As New DataTable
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
            ' Integer: 1 for a blank padding row, 0 for a real label.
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
    ''' Smallest label table, used by report ET8EXP and by the simple format's ETS report, with no
    ''' address or company columns.
    ''' </summary>
    Private Function NewDatatableEtiquetas8() As DataTable
        Dim dt As New DataTable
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
            ' 1 marks a padding row and 0 a label, as in the format 4 table.
            .Columns.Add("Vacio", GetType(Integer))
        End With
        Return dt
    End Function

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions are only added at run time, not while the form is open in the designer.
        If Not Me.DesignMode Then
            LoadToolbarActions()
        End If
    End Sub


    ''' <summary>
    ''' Adds range filters on IDAlbaran and FechaAlbaran and equality filters on IDCliente and
    ''' IDArticulo, taken from the header controls, to the query that fills the grid.
    ''' </summary>
    Private Sub EtiExpedicion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, Me.advAlbaranDesde.Value, FilterType.Numeric)
        e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, Me.advAlbaranHasta.Value, FilterType.Numeric)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value, FilterType.Date)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Text, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.String)
    End Sub

    ''' <summary>
    ''' Passes straight to the base class without adding anything.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
    End Sub

#Region "Carga Acciones de CABECERA"

    ''' <summary>
    ''' Adds seven toolbar actions. The format 2 ones call their builders directly, and the other
    ''' five go through the wrappers that ask for a start position. Overridable, so a derived form
    ''' can change the set.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        'BEGIN: - Siempre a continuación de las acciones básicas ----------------------------
        Me.FormActions.Add("Generar Formato Etiquetas Simple", AddressOf GenerarEtiquetasFormatoSimple, _
                            ExpertisApp.GetIcon("xMovimStock.ico"))

        'END: -------------------------------------------------------------------------------
        Me.FormActions.Add("Generar Formato 2 Etiquetas", AddressOf GenerarDatatableEtiquetas2, _
                            ExpertisApp.GetIcon("xMovimStock.ico"))
        Me.FormActions.Add("Generar Formato 2 Etiquetas(Packing)", AddressOf GenerarDatatableEtiquetas2Picking, _
                            ExpertisApp.GetIcon("xMovimStock.ico"))
        Me.FormActions.Add("Generar Formato 4 Etiquetas", AddressOf GenerarEtiquetas4, _
                            ExpertisApp.GetIcon("xMovimStock.ico"))
        Me.FormActions.Add("Generar Formato 4 Etiquetas(Packing)", AddressOf GenerarEtiquetas4Pack, _
                            ExpertisApp.GetIcon("xMovimStock.ico"))
        Me.FormActions.Add("Generar Formato 8 Etiquetas", AddressOf GenerarEtiquetas8, _
                            ExpertisApp.GetIcon("xMovimStock.ico"))
        Me.FormActions.Add("Generar Formato 8 Etiquetas(Packing)", AddressOf GenerarEtiquetas8Pack, _
                            ExpertisApp.GetIcon("xMovimStock.ico"))

    End Sub

    ''' <summary>
    ''' True only when the grid returns a checked-records table with at least one row; the wrappers
    ''' call it before opening the position dialog.
    ''' </summary>
    Private Function ExistenLineasMarcadas() As Boolean
        Dim Driver As Boolean
        Dim dt As DataTable
        dt = Me.Grid.CheckedRecords 'Esto hay que hacerlo por los checks y con el contador de lineas de entrada
        Driver = Not IsNothing(dt) AndAlso dt.Rows.Count > 0

        If Driver Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

End Class
