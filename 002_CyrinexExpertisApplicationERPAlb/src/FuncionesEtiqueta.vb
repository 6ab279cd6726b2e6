' Builds the DataTables that feed box-label and container-label reports for one delivery note, and
' the packing-list tables that split shipped quantities into packages and containers.
' DataTableEtiCaja and DataTableEtiContenedor each read a view filtered by IDAlbaran, add blank
' rows for the starting sheet position, then add one row per label with data from the line and
' from the company's DatosEmpresa record. Both read and advance a stored barcode counter for each
' label. DatosPacking works out package and label counts per line with NumeroEtiquetas, and
' GenerarPacking expands those counts into one row per package. MUDTDocumentos is shared module
' state for print options, and Option Compare Text makes every = and <> string test here
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE


Public Module FuncionesEtiqueta

#Region " Imprimir etiquetas "

#Region " Estructuras "

    ''' <summary>
    ''' Print options: a flag for each document type, plus the report name and start position for
    ''' container and box labels.
    ''' </summary>
    Public Structure udtOpcionesImpresion
        Dim BlnImprimir As Boolean
        Dim BlnAlbaranValorado As Boolean
        Dim BlnCertificadoCalidad As Boolean
        Dim BlnNotaTransportista As Boolean
        Dim BlnEtiquetas As Boolean
        Dim BlnContenedor As Boolean
        ''' <summary>
        ''' Report name and start position used when BlnContenedor is set; UdtEtiquetaCaja plays the
        ''' same part for BlnCajas.
        ''' </summary>
        Dim UdtEtiquetaContenedor As udtEtiqueta
        Dim BlnCajas As Boolean
        Dim UdtEtiquetaCaja As udtEtiqueta

        ''' <summary>
        ''' Separate from the StrInforme and IntPosicion inside the two nested udtEtiqueta fields.
        ''' </summary>
        Dim StrInforme As String
        Dim IntPosicion As Integer

    End Structure

    ''' <summary>
    ''' Report name plus the sheet position where the first real label goes, as DataTableEtiCaja and
    ''' DataTableEtiContenedor take it in IntPosicion.
    ''' </summary>
    Public Structure udtEtiqueta
        Dim StrInforme As String
        Dim IntPosicion As Integer
    End Structure

#End Region

    ''' <summary>
    ''' One copy per module, shared by every caller in the process, so options set by one caller are
    ''' seen by the next until InicializarDocumentosDeImpresion runs.
    ''' </summary>
    Public MUDTDocumentos As udtOpcionesImpresion

    ''' <summary>
    ''' Clears all flags and both nested label settings; the top-level StrInforme and IntPosicion
    ''' are left as they were.
    ''' </summary>
    Public Sub InicializarDocumentosDeImpresion()

        MUDTDocumentos.BlnImprimir = False
        MUDTDocumentos.BlnAlbaranValorado = False
        MUDTDocumentos.BlnCertificadoCalidad = False
        MUDTDocumentos.BlnNotaTransportista = False
        MUDTDocumentos.BlnEtiquetas = False

        MUDTDocumentos.BlnContenedor = False
        MUDTDocumentos.UdtEtiquetaContenedor.StrInforme = Nothing
        MUDTDocumentos.UdtEtiquetaContenedor.IntPosicion = 0

        MUDTDocumentos.BlnCajas = False
        MUDTDocumentos.UdtEtiquetaCaja.StrInforme = Nothing
        MUDTDocumentos.UdtEtiquetaCaja.IntPosicion = 0

    End Sub

#End Region

#Region " DataTables "

    ''' <summary>
    ''' Comprueba la existencia de datos en la tabla de Packing
    ''' </summary>
    ''' <param name="IntIDAlbaran">Identificador del Albaran</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ComprobarPackingList(ByVal IntIDAlbaran As Integer) As Boolean
        Dim DtBultoCaja As DataTable
        Dim DtBulto As DataTable

        DtBultoCaja = New DataEngine().Filter("vFrmAlbaranVentaBultoCaja", New FilterItem("IDAlbaran", FilterOperator.Equal, IntIDAlbaran, FilterType.Numeric), Nothing, Nothing, False, False)
        DtBulto = New DataEngine().Filter("vFrmAlbaranVentaBultoContenedor", New FilterItem("IDAlbaran", FilterOperator.Equal, IntIDAlbaran, FilterType.Numeric), "*", "NumeroContenedor", False, False)
        ' True only when both views return at least one row for this delivery note; a Nothing or
        ' empty result from either gives False.
        If Not DtBultoCaja Is Nothing AndAlso Not DtBulto Is Nothing AndAlso DtBultoCaja.Rows.Count > 0 AndAlso DtBulto.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#Region "Etiquetas Caja"

    ''' <summary>
    ''' Filtra información necesaria para rellenar los informes de etiquetas
    ''' </summary>
    ''' <param name="IntPosicion">Posicion inicial desde la que se tiene que generar las etiquetas</param>
    ''' <param name="IntIDAlbaran">Identificador del albaran</param>
    ''' <returns>DataTable con la información solicitada</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function DataTableEtiCaja(ByVal IntPosicion As Integer, ByVal IntIDAlbaran As Integer) As DataTable
        Dim DtBultoCaja As DataTable
        Dim BlnListadoIDAgrupado As Boolean
        Dim IntBultos As Integer
        Dim IntBulto As Integer
        Dim IntNumEtiquetaAct As Integer
        Dim IntNumEtiqueta As Integer
        Dim DtEtiqueta As DataTable
        Dim DtBultoAgrupado As DataTable
        Dim arrDRAgrupacion() As DataRow
        Dim RowEtiAux As DataRow
        Dim IntContador As Integer
        Dim DRCabaCaja As DataRow
        Dim DtEmpresa As DataTable
        Dim DtContador As DataTable

        ' Obtenemos los datos para rellenar las etiquetas
        DtBultoCaja = New DataEngine().Filter("vFrmAlbaranVentaBultoCaja", New FilterItem("IDAlbaran", FilterOperator.Equal, IntIDAlbaran, FilterType.Numeric), Nothing, Nothing, False, False)

        ' With no box rows the function falls through and returns Nothing, so callers must handle
        ' a Nothing table.
        If Not DtBultoCaja Is Nothing AndAlso DtBultoCaja.Rows.Count > 0 Then
            ' Each group row holds the total labels for one IDArticulo and Lote. Its
            ' ContadorBultos is decremented below as labels are made, so box numbering runs across
            ' every line of the same article and lot.
            DtBultoAgrupado = AgruparBultos(DtBultoCaja.Copy)
            'Si esta a true quiere decir que el listado de etiquetas se genera a partir de los registros agrupados, si es False, se sacaran el numero de etiquetas de cada registro 
            If Not DtBultoAgrupado Is Nothing AndAlso DtBultoAgrupado.Rows.Count > 0 Then BlnListadoIDAgrupado = DtBultoAgrupado.Rows.Count > 0

            ' Creamos la estructura del datatable que rellenará el informe
            DtEtiqueta = NewDataTableEtiquetasCaja()

            If Not DtEtiqueta Is Nothing Then

                ' Read once and reused for every label; only its first row is used, and company
                ' columns stay null if it is empty.
                DtEmpresa = New Business.Negocio.DatosEmpresa().Filter

                ' Situamos la posicion de inicio de etiqueta segun los datos del usuario (Posicion)
                If IntPosicion > 0 Then
                    ' IntPosicion blank rows marked Vacio = 1 fill the used places on the label
                    ' sheet. With IntPosicion 3, three blank rows go first and the first real
                    ' label prints in the fourth place.
                    For IntContador = 0 To IntPosicion - 1
                        DRCabaCaja = DtEtiqueta.NewRow
                        DRCabaCaja("Vacio") = 1
                        DtEtiqueta.Rows.Add(DRCabaCaja)
                    Next
                End If

                'Si el listado de etiquetas se ha de generar agrupando las Cajas Necesitaremos averiguar cual es la caja inicial para saber que contador poner, en caso de no contener agrupación habra que partir el numero de Cajas
                For Each DRow As DataRow In DtBultoCaja.Select
                    ' When grouping is on, the count and the next box number come from the group
                    ' shared with other lines of the same article and lot, not from this line
                    ' alone.
                    If BlnListadoIDAgrupado Then
                        ' AgruparBultos stores a null Lote as empty text, and VB's & also turns a
                        ' null into empty text here, so lines without a lot still find their
                        ' group.
                        arrDRAgrupacion = DtBultoAgrupado.Select("IDArticulo = '" & DRow("IDArticulo") & "' AND Lote = '" & DRow("Lote") & "'")
                        If arrDRAgrupacion.Length > 0 Then
                            ' Entra solo cuando la primera llamada sea nueva para algun articulo o lote del contador
                            IntBultos = arrDRAgrupacion(0)("Bultos")
                            ' Take ContadorBultos again for each line, because the previous line
                            ' of the same group already counted it down.
                            IntBulto = arrDRAgrupacion(0)("ContadorBultos")
                        End If
                    Else
                        ' Without grouping, the total and the starting box number both come from
                        ' this line's NumEtiqueta.
                        IntBultos = DRow("NumEtiqueta")
                        IntBulto = IntBultos
                    End If
                    ' One label per unit of NumEtiqueta; zero or a negative value makes no labels
                    ' for the line.
                    IntNumEtiquetaAct = DRow("NumEtiqueta")

                    ' Generamos las etiquetas necesarias segun el numero de bultos del articulo
                    While IntNumEtiquetaAct >= 1
                        IntNumEtiqueta = 0
                        ' Appending String.Empty turns a null counter id into empty text, so lines
                        ' without a counter get label number 0.
                        If [Global].Length(DRow("IdContCodBarras") & String.Empty) > 0 Then
                            'A pelo porque no me da tiempo a bregar con actualizar en cascada..
                            DtContador = New Business.General.Contador().SelOnPrimaryKey(DRow("IdContCodBarras"))
                            IntNumEtiqueta = 0
                            If Not DtContador Is Nothing AndAlso DtContador.Rows.Count > 0 Then
                                IntNumEtiqueta = DtContador.Rows(0)("Contador")
                                ' Each label uses the stored value and then saves the value plus
                                ' one, so numbers keep running across calls. With Contador 120,
                                ' three labels get 120, 121 and 122, and 123 is left stored.
                                DtContador.Rows(0)("Contador") += 1
                                DtContador = New Business.General.Contador().Update(DtContador)
                            End If
                        End If

                        With DtEtiqueta
                            RowEtiAux = .NewRow
                            RowEtiAux("IDArticulo") = DRow("IDArticulo")
                            ' IDCliente is filled from ReferenciaProveedor, and IDClienteV gets
                            ' the same value with a V in front, only when it has text.
                            RowEtiAux("IDCliente") = DRow("ReferenciaProveedor")
                            If [Global].Length(DRow("ReferenciaProveedor")) > 0 Then RowEtiAux("IDClienteV") = "V" & DRow("ReferenciaProveedor")
                            RowEtiAux("DescCliente") = DRow("DescCliente")

                            ' Construccion referencia propia ( , /P/)
                            RowEtiAux("DescArticulo") = DRow("Revision")
                            ' When the line has no customer reference, fall back to the article's
                            ' own code and description.
                            If [Global].Length(DRow("RefCliente")) = 0 Then
                                RowEtiAux("RefCliente") = DRow("IDArticulo")
                            Else
                                RowEtiAux("RefCliente") = DRow("RefCliente")
                            End If
                            If [Global].Length(DRow("DescRefCliente")) = 0 Then
                                RowEtiAux("DescRefCliente") = DRow("DescArticulo")
                            Else
                                RowEtiAux("DescRefCliente") = DRow("DescRefCliente")
                            End If

                            ' Same choice as RefCliente above, with a P in front, so the two
                            ' columns always name the same reference.
                            If [Global].Length(DRow("RefCliente")) > 0 Then
                                RowEtiAux("ReferenciaCliente") = "P" & DRow("RefCliente")
                            Else
                                RowEtiAux("ReferenciaCliente") = "P" & DRow("IDArticulo")
                            End If

                            RowEtiAux("CantidadET") = DRow("CantidadET")
                            RowEtiAux("CantidadETconQ") = "Q" & DRow("CantidadET")
                            RowEtiAux("Lote") = DRow("Lote")
                            ' DescPais stays null when the line has no lot.
                            If [Global].Length(DRow("Lote")) > 0 Then RowEtiAux("DescPais") = "H" & DRow("Lote")
                            RowEtiAux("Ubicacion") = DRow("Ubicacion")
                            RowEtiAux("FechaAlbaran") = DRow("FechaAlbaran")
                            RowEtiAux("IDAlbaran") = DRow("IDAlbaran")
                            RowEtiAux("PedidoCliente") = DRow("IDAlbaran")
                            RowEtiAux("ProvinciaEmpresa") = "N" & DRow("IDAlbaran")
                            ' Weights are per unit and are scaled by the quantity on this label,
                            ' for example PesoNeto 0.5 with CantidadET 20 gives 10.
                            RowEtiAux("PesoNeto") = DRow("PesoNeto") * DRow("CantidadET")
                            RowEtiAux("PesoBruto") = DRow("PesoBruto") * DRow("CantidadET")
                            RowEtiAux("PedidoCliente") = DRow("PedidoCliente")
                            RowEtiAux("ReferenciaProveedor") = DRow("IDArticulo")
                            RowEtiAux("ReferenciaProveedorEA") = "EA" & DRow("IDArticulo")
                            RowEtiAux("NumEtiqueta") = IntNumEtiqueta
                            ' Str puts a leading space before a non-negative number and Trim
                            ' removes it, so label 42 becomes "S42".
                            RowEtiAux("NumEtiquetaS") = "S" & Trim(Str(IntNumEtiqueta))
                            RowEtiAux("Direccion") = DRow("Direccion")
                            RowEtiAux("CodPostal") = DRow("CodPostal")
                            RowEtiAux("Poblacion") = DRow("Poblacion")
                            RowEtiAux("Provincia") = DRow("Provincia")
                            ' Boxes count down. A group of 5 made from lines with 2 and 3 labels
                            ' gives boxes 5 and 4 to the first line handled and 3, 2 and 1 to the
                            ' second, each out of Bultos 5.
                            RowEtiAux("Bulto") = IntBulto
                            IntBulto = IntBulto - 1
                            RowEtiAux("Bultos") = IntBultos
                            RowEtiAux("Vacio") = 0
                            ' Write the lowered count back to the group row so the next line of
                            ' the same article and lot goes on from here.
                            If BlnListadoIDAgrupado AndAlso arrDRAgrupacion.Length > 0 Then arrDRAgrupacion(0)("ContadorBultos") = IntBulto


                            ' Company columns are only filled when DatosEmpresa returned a row;
                            ' otherwise they stay null on every label.
                            If Not DtEmpresa Is Nothing AndAlso DtEmpresa.Rows.Count > 0 Then
                                RowEtiAux("DescEmpresa") = DtEmpresa.Rows(0)("DescEmpresa")
                                RowEtiAux("DireccionEmpresa") = DtEmpresa.Rows(0)("Direccion")
                                RowEtiAux("CodPostalEmpresa") = DtEmpresa.Rows(0)("CodPostal")
                                RowEtiAux("PoblacionEmpresa") = DtEmpresa.Rows(0)("Poblacion")
                            End If

                            .Rows.Add(RowEtiAux)
                        End With


                        IntNumEtiquetaAct = IntNumEtiquetaAct - 1
                    End While
                Next

                ' Holds the blank position rows first, then the labels in the order the view
                ' returned the lines.
                Return DtEtiqueta
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Columns for the box-label report. The code above writes "IDAlbaran" into the "IdAlbaran"
    ''' column, which works because DataTable column lookup falls back to a case-insensitive match.
    ''' </summary>
    Private Function NewDataTableEtiquetasCaja() As DataTable
        Dim DtTabla As New DataTable
        With DtTabla
            ' Añadimos las columnas
            .Columns.Add("IdAlbaran", GetType(Integer))
            .Columns.Add("IDCliente", GetType(String))
            .Columns.Add("IDClienteV", GetType(String))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("RefCliente", GetType(String))
            .Columns.Add("ReferenciaCliente", GetType(String))
            .Columns.Add("DescRefCliente", GetType(String))
            .Columns.Add("CantidadET", GetType(Double))
            .Columns.Add("CantidadPalet", GetType(Double))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("Ubicacion", GetType(String))
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("Vacio", GetType(Integer))
            .Columns.Add("PesoNeto", GetType(Double))
            .Columns.Add("PesoBruto", GetType(Double))
            .Columns.Add("ReferenciaProveedor", GetType(String))
            .Columns.Add("ReferenciaProveedorEA", GetType(String))
            .Columns.Add("NumEtiqueta", GetType(Integer))
            .Columns.Add("NumEtiquetaS", GetType(String))
            .Columns.Add("CantidadETconQ", GetType(String))
            .Columns.Add("FechaAlbaran", GetType(Date))
            .Columns.Add("PedidoCliente", GetType(String))
            .Columns.Add("DescPais", GetType(String))
            .Columns.Add("Revision", GetType(String))
            .Columns.Add("Bulto", GetType(Integer))
            .Columns.Add("Bultos", GetType(Double))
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
        Return DtTabla
    End Function
#End Region

#Region "Etiquetas Contenedor"
    ''' <summary>
    ''' Filtra información necesaria para rellenar los informes de etiquetas
    ''' </summary>
    ''' <param name="IntPosicion">Posicion inicial desde la que se tiene que generar las etiquetas</param>
    ''' <param name="IntIDAlbaran">Identificador del albaran</param>
    ''' <returns>DataTable con la información solicitada</returns>
    ''' <remarks></remarks>
    Public Function DataTableEtiContenedor(ByVal IntPosicion As Integer, ByVal IntIDAlbaran As Integer) As DataTable

        Dim DtBulto As DataTable
        Dim DtEtiqueta As DataTable
        Dim RowEtiAux As DataRow
        Dim IntContador As Integer
        Dim DRCabaciadoBulto As DataRow
        Dim DtEmpresa As DataTable
        Dim DtContador As DataTable
        Dim IntNumEtiqueta As Integer
        Dim IntBulto As Integer
        ' Obtenemos los datos para rellenar las etiquetas

        DtBulto = New DataEngine().Filter("vFrmAlbaranVentaBultoContenedor", New FilterItem("IDAlbaran", FilterOperator.Equal, IntIDAlbaran, FilterType.Numeric), "*", "NumeroContenedor", False, False)

        ' One label per container row, with no NumEtiqueta loop as in the box labels. An empty
        ' result returns Nothing.
        If Not DtBulto Is Nothing AndAlso DtBulto.Rows.Count > 0 Then

            ' Same blank-row padding and company lookup as the box labels.
            DtEtiqueta = NewDataTableEtiContenedor()
            If Not DtEtiqueta Is Nothing Then

                DtEmpresa = New Business.Negocio.DatosEmpresa().Filter

                ' Situamos la posicion de inicio de etiqueta segun los datos del usuario (Posicion)
                If IntPosicion > 0 Then
                    For IntContador = 0 To IntPosicion - 1
                        DRCabaciadoBulto = DtEtiqueta.NewRow
                        DRCabaciadoBulto("Vacio") = 1
                        DtEtiqueta.Rows.Add(DRCabaciadoBulto)
                    Next
                End If

                For Each DRow As DataRow In DtBulto.Select

                    'A pelo porque no me da tiempo a bregar con actualizar en cascada..
                    IntNumEtiqueta = 0
                    ' Same counter handling as the box labels: read the current value, store it on
                    ' the label, and save the value plus one.
                    If [Global].Length(DRow("IdContCodBarras")) > 0 Then
                        DtContador = New Business.General.Contador().SelOnPrimaryKey(DRow("IDContCodBarras"))
                        IntNumEtiqueta = 0
                        If Not DtContador Is Nothing AndAlso DtContador.Rows.Count > 0 Then
                            IntNumEtiqueta = DtContador.Rows(0)("Contador")
                            DtContador.Rows(0)("Contador") += 1
                            DtContador = New Business.General.Contador().Update(DtContador)
                        End If
                    End If

                    With DtEtiqueta
                        RowEtiAux = .NewRow
                        RowEtiAux("IDArticulo") = DRow("IDArticulo")
                        RowEtiAux("Vacio") = 0
                        RowEtiAux("DescCliente") = DRow("DescCliente")
                        RowEtiAux("IDAlbaran") = DRow("IDAlbaran")
                        RowEtiAux("Direccion") = DRow("Direccion") & String.Empty
                        RowEtiAux("CodPostal") = DRow("CodPostal") & String.Empty
                        RowEtiAux("Poblacion") = DRow("Poblacion") & String.Empty
                        RowEtiAux("Provincia") = DRow("Provincia") & String.Empty
                        RowEtiAux("DescPais") = DRow("DescPais") & String.Empty
                        ' Columns with & String.Empty store empty text for nulls; the others keep
                        ' whatever the view returns.
                        RowEtiAux("NumeroCajas") = DRow("NumeroCajas")
                        RowEtiAux("CantidadPalet") = DRow("CantidadPalet")
                        RowEtiAux("CantidadPaletconQ") = "Q" & CStr(DRow("CantidadPalet"))
                        ' Per-unit weight times the shipped quantity of the line.
                        RowEtiAux("PesoNeto") = DRow("PesoNeto") * DRow("QServida")
                        RowEtiAux("PesoBruto") = DRow("PesoBruto") * DRow("QServida")

                        'Construcción Referencia Propia
                        If [Global].Length(DRow("RefCliente")) = 0 Then
                            ' Uses the customer reference when there is one, otherwise the article
                            ' code; unlike the box label, no P is put in front.
                            RowEtiAux("ReferenciaCliente") = DRow("IDArticulo")
                        Else
                            RowEtiAux("ReferenciaCliente") = DRow("RefCliente")
                        End If

                        'Construccion descripción referencia propia
                        If [Global].Length(DRow("DescRefCliente")) = 0 Then
                            RowEtiAux("DescRefCliente") = DRow("DescArticulo")
                        Else
                            RowEtiAux("DescRefCliente") = DRow("DescRefCliente")
                        End If

                        RowEtiAux("CantidadET") = DRow("QServida")
                        RowEtiAux("ReferenciaProveedor") = DRow("IDArticulo")
                        ' Nz takes the email column, with ReferenciaProveedor as the fallback. The
                        ' column name differs only in case from the one declared and is found by
                        ' the case-insensitive lookup.
                        RowEtiAux("RefdeProvparaCte") = [Global].Nz(DRow("email"), DRow("ReferenciaProveedor"))
                        RowEtiAux("FechaAlbaran") = DRow("FechaAlbaran")
                        RowEtiAux("Revision") = DRow("Revision")
                        RowEtiAux("NumEtiqueta") = IntNumEtiqueta
                        RowEtiAux("NumEtiquetaconS") = "S" & Format(CType(IntNumEtiqueta, String), "00000")
                        RowEtiAux("QServida") = DRow("QServida")
                        RowEtiAux("QservidaconQ") = "Q" & CStr(DRow("QServida"))
                        RowEtiAux("PedidoCliente") = DRow("PedidoCliente")
                        ' IntBulto starts at 0 and is raised after each row, so the first
                        ' container label carries Bulto 0, the next 1, and so on.
                        RowEtiAux("Bulto") = IntBulto
                        ' Bultos shows the line's CantidadPalet, not a count of labels.
                        RowEtiAux("Bultos") = DRow("CantidadPalet")
                        RowEtiAux("Lote") = DRow("Lote")
                        RowEtiAux("Seguridad") = DRow("Seguridad")
                        RowEtiAux("Reglamentacion") = DRow("Reglamentacion")
                        RowEtiAux("SeguridadReglamentacion") = DRow("SeguridadReglamentacion")
                        RowEtiAux("NumeroContenedor") = DRow("NumeroContenedor")
                        RowEtiAux("Telefono") = DRow("Telefono")
                        RowEtiAux("NombreContacto") = DRow("NombreContacto")

                        ' Company columns are built with & String.Empty so a null company field
                        ' prints as empty text.
                        If Not DtEmpresa Is Nothing AndAlso DtEmpresa.Rows.Count > 0 Then
                            RowEtiAux("DescEmpresa") = DtEmpresa.Rows(0)("DescEmpresa") & String.Empty
                            RowEtiAux("DireccionEmpresa") = DtEmpresa.Rows(0)("Direccion") & String.Empty
                            RowEtiAux("CodPostalEmpresa") = DtEmpresa.Rows(0)("CodPostal") & String.Empty
                            RowEtiAux("PoblacionEmpresa") = DtEmpresa.Rows(0)("Poblacion") & String.Empty
                            RowEtiAux("ProvinciaEmpresa") = DtEmpresa.Rows(0)("Provincia") & String.Empty
                            RowEtiAux("TelefonoEmpresa") = DtEmpresa.Rows(0)("Telefono") & String.Empty
                            RowEtiAux("FaxEmpresa") = DtEmpresa.Rows(0)("Fax") & String.Empty
                            RowEtiAux("EmailEmpresa") = DtEmpresa.Rows(0)("Email") & String.Empty
                            RowEtiAux("CifEmpresa") = DtEmpresa.Rows(0)("Cif") & String.Empty

                        End If
                        .Rows.Add(RowEtiAux)
                    End With
                    IntBulto = IntBulto + 1
                Next

                ' Blank position rows come first, followed by one row per container line.
                Return DtEtiqueta
            End If
        End If
        Return Nothing

    End Function
    ''' <summary>
    ''' CantidadET, QServida and CantidadPalet are Integer here, while the box table keeps
    ''' CantidadET as Double, so values put in these columns are converted to whole numbers.
    ''' </summary>
    Private Function NewDataTableEtiContenedor() As DataTable
        Dim DtTabla As New DataTable
        With DtTabla
            ' Añadimos las columnas
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("CantidadET", GetType(Integer))
            .Columns.Add("Vacio", GetType(Integer))
            .Columns.Add("DescCliente", GetType(String))
            .Columns.Add("IdAlbaran", GetType(Integer))
            .Columns.Add("PesoNeto", GetType(Double))
            .Columns.Add("PesoBruto", GetType(Double))
            .Columns.Add("NumeroCajas", GetType(Integer))
            .Columns.Add("ReferenciaCliente", GetType(String))
            .Columns.Add("CantidadPalet", GetType(Integer))
            .Columns.Add("CantidadPaletconQ", GetType(String))
            .Columns.Add("DescRefCliente", GetType(String))
            .Columns.Add("ReferenciaProveedor", GetType(String))
            .Columns.Add("RefDeProvParaCte", GetType(String))
            .Columns.Add("FechaAlbaran", GetType(Date))
            .Columns.Add("Revision", GetType(String))
            .Columns.Add("NumEtiqueta", GetType(Integer))
            .Columns.Add("Lote", GetType(String))
            .Columns.Add("NumEtiquetaconS", GetType(String))
            .Columns.Add("QServida", GetType(Integer))
            .Columns.Add("QServidaconQ", GetType(String))
            .Columns.Add("PedidoCliente", GetType(String))
            .Columns.Add("Bulto", GetType(Integer))
            .Columns.Add("Bultos", GetType(Integer))
            .Columns.Add("Seguridad", GetType(Boolean))
            .Columns.Add("Reglamentacion", GetType(Boolean))
            .Columns.Add("SeguridadReglamentacion", GetType(Boolean))
            .Columns.Add("NumeroContenedor", GetType(Integer))
            .Columns.Add("Direccion", GetType(String))
            .Columns.Add("CodPostal", GetType(String))
            .Columns.Add("Poblacion", GetType(String))
            .Columns.Add("Provincia", GetType(String))
            .Columns.Add("DescPais", GetType(String))
            .Columns.Add("Telefono", GetType(String))
            .Columns.Add("NombreContacto", GetType(String))
            .Columns.Add("DireccionEmpresa", GetType(String))
            .Columns.Add("DescEmpresa", GetType(String))
            .Columns.Add("CodPostalEmpresa", GetType(String))
            .Columns.Add("PoblacionEmpresa", GetType(String))
            .Columns.Add("ProvinciaEmpresa", GetType(String))
            .Columns.Add("TelefonoEmpresa", GetType(String))
            .Columns.Add("FaxEmpresa", GetType(String))
            .Columns.Add("EmailEmpresa", GetType(String))
            .Columns.Add("CifEmpresa", GetType(String))
        End With
        Return DtTabla
    End Function
#End Region

#Region "Funciones Comunes a los 2 tipos de etiquetas"

    ''' <summary>
    ''' Row 0 is a header with an empty IDArticulo and Lote and a total of 0. Each later row holds
    ''' the total of NumEtiqueta of the lines of one IDArticulo and Lote. Example: two lines of one
    ''' article and lot with NumEtiqueta 2 and 3 give one row with Bultos 5.
    ''' </summary>
    Private Function AgruparBultos(ByVal DtLineas As DataTable) As DataTable
        ' Used only by DataTableEtiCaja, which reads Bultos and ContadorBultos of the group rows.
        Dim DtAgrupado As DataTable
        Dim DRCabacera As DataRow
        Dim DRLinea As DataRow
        Dim IDArticulo As String = String.Empty
        Dim Lote As String = String.Empty
        Dim Bultos As Integer
        Dim IntIDLinea As Integer

        DtAgrupado = New DataTable
        DtAgrupado.Columns.Add("IDArticulo", GetType(String))
        DtAgrupado.Columns.Add("Lote", GetType(String))
        DtAgrupado.Columns.Add("NumEtiqueta", GetType(Integer))
        DtAgrupado.Columns.Add("Bultos", GetType(Integer))
        DtAgrupado.Columns.Add("ContadorBultos", GetType(Integer))
        ' For a Nothing or empty input, the table comes back with columns but no rows.
        If Not DtLineas Is Nothing AndAlso DtLineas.Rows.Count > 0 Then
            ' añadimos cabecera
            DRCabacera = DtAgrupado.NewRow
            ' The header row starts with empty article and lot, so a line whose IDArticulo and
            ' Lote are both empty adds its labels to this header row.
            DRCabacera("IDArticulo") = IDArticulo
            DRCabacera("Lote") = Lote
            DRCabacera("Bultos") = Bultos
            DRCabacera("ContadorBultos") = Bultos
            DtAgrupado.Rows.Add(DRCabacera)
            IntIDLinea = DtLineas.Rows(0)("IDLineaAlbaran")
            ' Sorting by IDArticulo and Lote puts all lines of a group next to each other, so a
            ' change in either value marks the start of a new group.
            For Each DRLinea In DtLineas.Select("", "IDArticulo,Lote")
                ' Under Option Compare Text, codes that differ only in case fall into the same
                ' group, and a null Lote counts as empty.
                If DRLinea("IDArticulo") <> IDArticulo OrElse DRLinea("Lote") & String.Empty <> Lote Then
                    IDArticulo = DRLinea("IDArticulo") : Lote = DRLinea("Lote") & String.Empty : Bultos = 0
                    DRCabacera = DtAgrupado.NewRow
                    DRCabacera("IDArticulo") = DRLinea("IDArticulo")
                    DRCabacera("Lote") = DRLinea("Lote") & String.Empty
                    DtAgrupado.Rows.Add(DRCabacera)
                End If
                ' Both totals are rewritten on every line of the group, so after the last line
                ' they hold the full sum; DataTableEtiCaja then counts ContadorBultos down.
                Bultos += DRLinea("NumEtiqueta")
                DRCabacera("Bultos") = Bultos
                DRCabacera("ContadorBultos") = Bultos
            Next
        End If
        Return DtAgrupado
    End Function

    ''' <summary>
    ''' Gives one row per source line with per-package and per-container quantities and the label
    ''' counts that GenerarPacking expands. Returns Nothing if the source is Nothing, empty, or the
    ''' customer id is empty.
    ''' </summary>
    Public Function DatosPacking(ByVal StrIDCliente As String, ByVal DtDataSource As DataTable) As DataTable
        Dim DtDataOriginal As DataTable
        Dim DRCabacera As DataRow
        Dim DRLinea As DataRow
        Dim StrIDArticulos() As String
        Dim FltDoc As Filter
        Dim DtRef As DataTable
        Dim DtPacking As DataTable
        Dim DblQEtiEmbalaje As Double
        Dim DblQEtiContenedor As Double
        Dim DblQServida As Double
        Dim IntQEmbalaje As Integer
        Dim IntQContenedor As Integer
        Dim DrArticulo() As DataRow
        Dim IntContador As Integer

        Dim ODocVenta As Business.Negocio.Articulo
        If Not (DtDataSource Is Nothing OrElse Len(StrIDCliente) <= 0) Then
            DtDataOriginal = DtDataSource.Copy

            If Not (DtDataOriginal Is Nothing OrElse DtDataOriginal.Rows.Count <= 0) Then

                ' Collects each line's IDArticulo, repeats included, so one query fetches all
                ' customer-article settings for this customer.
                ReDim StrIDArticulos(DtDataOriginal.Rows.Count - 1)
                IntContador = 0

                For Each DRLinea In DtDataOriginal.Select

                    ' Cargar array de marcas
                    StrIDArticulos(IntContador) = DRLinea("IDArticulo")

                    ' Incrementar contador
                    IntContador = IntContador + 1

                Next

                FltDoc = New Filter

                With FltDoc
                    .Add("IDCliente", FilterOperator.Equal, StrIDCliente)
                    .Add(New InListFilterItem("IDArticulo", StrIDArticulos, FilterType.String))
                End With


                ' Copy para obtener los datos de los articulos de cada cliente 
                DtRef = New Business.Negocio.ArticuloCliente().Filter(FltDoc, Nothing, Nothing)

                'Aqui teniamos que coger el DatatableInicial y añadirle (usar el comando select para recorrerlo) el newdatatablePacking.
                DtPacking = New DataTable
                'Nueva estructura
                DtPacking.Columns.Add("IDLineaAlbaran", GetType(Integer))
                DtPacking.Columns.Add("IDArticulo", GetType(String))
                DtPacking.Columns.Add("DescArticulo", GetType(String))
                DtPacking.Columns.Add("QServida", GetType(Double))
                DtPacking.Columns.Add("IDOrdenLinea", GetType(Integer))
                DtPacking.Columns.Add("QEtiEmbalaje", GetType(Double))
                DtPacking.Columns.Add("QEtiContenedor", GetType(Double))
                DtPacking.Columns.Add("QEmbalaje", GetType(Double))
                DtPacking.Columns.Add("QContenedor", GetType(Double))

                'Añadimos los datos 
                For Each DRLinea In DtDataOriginal.Select
                    ' The quantities start from the line's own QEtiEmbalaje and QEtiContenedor and
                    ' may be replaced by the calculation below.
                    DRCabacera = DtPacking.NewRow
                    DRCabacera("IDLineaAlbaran") = DRLinea("IDLineaAlbaran")
                    DRCabacera("IDArticulo") = DRLinea("IDArticulo")
                    DRCabacera("DescArticulo") = DRLinea("DescArticulo")
                    DRCabacera("QServida") = DRLinea("QServida")
                    DRCabacera("IDOrdenLinea") = DRLinea("IDOrdenLinea")
                    DblQEtiEmbalaje = DRLinea("QEtiEmbalaje")
                    DblQEtiContenedor = DRLinea("QEtiContenedor")
                    DblQServida = DRLinea("QServida")

                    ' Customer-article settings come first. When the query returns nothing, both
                    ' sizes stay 0 from the reset at the end of the previous pass.
                    If Not DtRef Is Nothing AndAlso DtRef.Rows.Count > 0 Then

                        DrArticulo = DtRef.Select("IDArticulo = '" & DRLinea("IDArticulo") & "'")

                        If DrArticulo.Length = 0 Then
                            IntQEmbalaje = 0
                            IntQContenedor = 0
                        Else
                            IntQContenedor = DrArticulo(0)("QContenedor")
                            IntQEmbalaje = DrArticulo(0)("QEmbalaje")
                        End If
                    End If

                    'Si no rutacliente el articulo cogemos las cantidades de la base
                    If IntQContenedor = 0 Or IntQEmbalaje = 0 Then
                        ODocVenta = New Business.Negocio.Articulo
                        Dim DtArticulo As DataTable = ODocVenta.SelOnPrimaryKey(DRLinea("IDArticulo"))
                        If Not IsNothing(DtArticulo) AndAlso DtArticulo.Rows.Count > 0 Then
                            If IntQContenedor = 0 Then
                                If [Global].Length(DtArticulo.Rows(0)("QContenedor")) > 0 Then
                                    IntQContenedor = DtArticulo.Rows(0)("QContenedor")
                                End If
                            End If
                            If IntQEmbalaje = 0 Then
                                If [Global].Length(DtArticulo.Rows(0)("QEmbalaje")) > 0 Then
                                    IntQEmbalaje = DtArticulo.Rows(0)("QEmbalaje")
                                End If
                            End If
                        End If
                    End If

                    'Calculo de Etiquetas 
                    'QEtiEmbalaje por Q y Qembalaje
                    If IntQEmbalaje > 0 Then
                        ' With a known package size, labels are QServida divided by it and rounded
                        ' up: 100 units in packages of 30 give 4 labels.
                        DblQEtiEmbalaje = NumeroEtiquetas(DblQServida, IntQEmbalaje)
                    ElseIf DblQEtiEmbalaje > 0 Then
                        ' Without a package size but with a label count, the calculation runs the
                        ' other way and gives units per package: 100 units on 4 labels gives 25.
                        IntQEmbalaje = NumeroEtiquetas(DblQServida, DblQEtiEmbalaje)
                    Else
                        IntQEmbalaje = 0
                    End If

                    'QEtiEmpabalajre por Q y Qcontenedor
                    If IntQContenedor > 0 Then
                        ' Same two-way calculation for containers, using QContenedor and
                        ' QEtiContenedor.
                        DblQEtiContenedor = NumeroEtiquetas(DblQServida, IntQContenedor)
                    ElseIf DblQEtiContenedor > 0 Then
                        IntQContenedor = NumeroEtiquetas(DblQServida, DblQEtiContenedor)
                    Else
                        IntQContenedor = 0
                    End If

                    DRCabacera("QEtiEmbalaje") = DblQEtiEmbalaje
                    DRCabacera("QEtiContenedor") = DblQEtiContenedor
                    DRCabacera("QEmbalaje") = IntQEmbalaje
                    DRCabacera("QContenedor") = IntQContenedor
                    DtPacking.Rows.Add(DRCabacera)
                    ' Reset so the next line does not inherit sizes when the customer-article
                    ' query returned no rows.
                    IntQEmbalaje = 0
                    IntQContenedor = 0
                Next
                Return DtPacking
            End If
        End If
        Return Nothing
    End Function

    Public Function NumeroEtiquetas(ByVal DblQServida As Double, ByVal DblQ As Double) As Integer
        ' Integer division rounded up for positive values: 100 and 30 give Int(3.33) = 3 plus 1
        ' for remainder 10, so 4; 90 and 30 give exactly 3. Each caller in this module only passes
        ' a DblQ above zero.
        Dim Iteraciones As Integer
        ' Calculo de etiquetas enteras
        Iteraciones = Int(DblQServida / DblQ)
        'Calculo si existe resto para crear una etiqueta superior
        If DblQServida Mod DblQ > 0 Then
            Iteraciones = Iteraciones + 1
        End If
        Return Iteraciones
    End Function

    ''' <summary>
    ''' Chooses the column GenerarPacking sorts lines by before it numbers packages and containers.
    ''' </summary>
    Public Enum PackingOrdenGeneracionEnum
        PacIDArticulo
        PacIDLineaAlbaran
        PacIDOrdenLinea
    End Enum

    ''' <summary>
    ''' Expects rows shaped like the output of DatosPacking. Makes one row per package, with running
    ''' package and container numbers that continue across all lines.
    ''' </summary>
    Public Function GenerarPacking(ByVal DtDataSource As DataTable, ByVal Orden As PackingOrdenGeneracionEnum) As DataTable
        Dim DtDataOriginal As DataTable
        Dim DtPacking As DataTable
        Dim DRLinea As DataRow
        Dim DRCabacera As DataRow
        Dim DblQServida As Double
        Dim IntQContenedor As Integer
        Dim IntQEmbalaje As Integer
        Dim IntContador As Integer
        Dim IntNContenedor As Integer
        Dim IntNEmbalaje As Integer
        Dim StrColumna As String


        ' A Nothing or empty source returns Nothing.
        If Not (DtDataSource Is Nothing OrElse DtDataSource.Rows.Count <= 0) Then

            ' Copiamos el datatabe original
            DtDataOriginal = DtDataSource.Copy
            DtPacking = NewDataTablePacking(DtDataOriginal)

            If Not DtPacking Is Nothing Then

                StrColumna = String.Empty

                ' Any other value leaves the sort text empty, and the lines keep their default
                ' order.
                Select Case Orden
                    Case PackingOrdenGeneracionEnum.PacIDArticulo : StrColumna = "IDArticulo"
                    Case PackingOrdenGeneracionEnum.PacIDOrdenLinea : StrColumna = "IDOrdenLinea"
                    Case PackingOrdenGeneracionEnum.PacIDLineaAlbaran : StrColumna = "IDLineaAlbaran"
                End Select

                ' IntNEmbalaje and IntNContenedor are not reset between lines, so numbering runs
                ' across the whole list; only IntContador, the units in the current container,
                ' starts again at each line.
                For Each DRLinea In DtDataOriginal.Select("", StrColumna)
                    IntQEmbalaje = DRLinea("QEmbalaje")
                    IntQContenedor = DRLinea("QContenedor")
                    DblQServida = DRLinea("QServida")
                    IntContador = 0

                    ' A new container is opened for every line with a container size, and for the
                    ' first line in any case. Lines without a container size after that stay in
                    ' the container already open.
                    If (IntQContenedor <= 0 AndAlso IntNContenedor <> 0) = False Then
                        IntNContenedor = IntNContenedor + 1
                    End If

                    ' Lines with no label count add no rows.
                    If DRLinea("QEtiEmbalaje") > 0 Then
                        For intCont As Integer = 1 To CType(DRLinea("QEtiEmbalaje"), Integer)

                            ' Contadores de etiquetas
                            IntNEmbalaje = IntNEmbalaje + 1
                            ' Every package counts its full size toward the container, even the
                            ' last short one.
                            IntContador = IntContador + IntQEmbalaje
                            ' Moving past the container size opens the next container with this
                            ' package in it. Example: 4 packages of 30 with QContenedor 60 go to
                            ' containers n, n, n+1, n+1.
                            If IntContador > IntQContenedor AndAlso IntQContenedor > 0 Then
                                IntNContenedor = IntNContenedor + 1
                                IntContador = IntQEmbalaje
                            End If

                            ' Añadimos cabecera
                            DRCabacera = DtPacking.NewRow

                            ' Cargamos cabeceras
                            DRCabacera("IDArticulo") = DRLinea("IDArticulo")
                            DRCabacera("DescArticulo") = DRLinea("DescArticulo") & String.Empty
                            DRCabacera("IDLineaAlbaran") = DRLinea("IDLineaAlbaran")

                            ' Generar contadores
                            DRCabacera("NEmbalaje") = IntNEmbalaje
                            DRCabacera("NContenedor") = IntNContenedor
                            ' Every package is first given the full size; the last one of the line
                            ' is corrected below.
                            DRCabacera("Cantidad") = IntQEmbalaje

                            DtPacking.Rows.Add(DRCabacera)

                        Next

                        ' Ultima etiqueta (cantidad del  resto)
                        If IntQEmbalaje > 0 AndAlso DblQServida Mod IntQEmbalaje <> 0 Then
                            ' The last row added belongs to this line, so it gets the remainder,
                            ' for example 100 Mod 30 = 10 for the fourth package of 30.
                            DtPacking.Rows(DtPacking.Rows.Count - 1)("Cantidad") = DblQServida Mod IntQEmbalaje
                        End If
                    End If
                Next
                Return DtPacking
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Only checks DtBase for Nothing; the columns are fixed and do not come from DtBase.
    ''' </summary>
    Public Function NewDataTablePacking(ByVal DtBase As DataTable) As DataTable
        If Not DtBase Is Nothing Then

            Dim DtPacking As New DataTable

            ' Columnas para el nuevo datatable a crear
            DtPacking.Columns.Add("IDArticulo", GetType(String))
            DtPacking.Columns.Add("DescArticulo", GetType(String))
            DtPacking.Columns.Add("IDLineaAlbaran", GetType(Integer))
            DtPacking.Columns.Add("NEmbalaje", GetType(Integer))
            DtPacking.Columns.Add("NContenedor", GetType(Integer))
            DtPacking.Columns.Add("Cantidad", GetType(Double))

            Return DtPacking
        End If

        Return Nothing
    End Function

#End Region

#Region "Tipos de Etiqueta"
    ''' <summary>
    ''' With a customer found, the query asks for the customer's own container and box label types,
    ''' or the default of each when the customer has none. Otherwise it asks for the defaults only.
    ''' </summary>
    Public Function TiposDeEtiqueta(Optional ByVal StrIDCliente As String = "") As DataTable
        Dim TipoEtiquetaContenedor As String = String.Empty
        Dim TipoEtiquetaCaja As String = String.Empty
        Dim DtEtiqueta As DataTable
        Dim FilCaja As Filter
        Dim FilContenedor As Filter
        ' Built with the Or union, so a label type is returned when it matches either the
        ' container condition or the box condition.
        Dim FltDoc As New Filter(FilterUnionOperator.Or)
        Dim Blncontinuar As Boolean = True
        If [Global].Length(StrIDCliente) > 0 Then
            Dim DtCliente As DataTable = New Business.Negocio.Cliente().SelOnPrimaryKey(StrIDCliente)
            If Not DtCliente Is Nothing AndAlso DtCliente.Rows.Count > 0 Then
                ' Nz turns null type ids into empty text, which picks the default branch below.
                TipoEtiquetaContenedor = [Global].Nz(DtCliente.Rows(0)("IDTipoEtiquetaContenedor"), String.Empty)
                TipoEtiquetaCaja = [Global].Nz(DtCliente.Rows(0)("IDTipoEtiquetaCaja"), String.Empty)

                FilContenedor = New Filter
                If [Global].Length(TipoEtiquetaContenedor) > 0 Then
                    FilContenedor.Add("IDTipoEtiqueta", FilterOperator.Equal, TipoEtiquetaContenedor)
                Else
                    FilContenedor.Add("PredeterminadaContenedor", FilterOperator.Equal, 1)
                End If

                FilCaja = New Filter
                If [Global].Length(TipoEtiquetaCaja) > 0 Then
                    FilCaja.Add("IDTipoEtiqueta", FilterOperator.Equal, TipoEtiquetaCaja)
                Else
                    FilCaja.Add("PredeterminadaCaja", FilterOperator.Equal, 1)
                End If

                ' Each condition is its own sub-filter added to the Or filter.
                FltDoc.Add(FilContenedor)
                FltDoc.Add(FilCaja)
                ' Skips the default-only filter below.
                Blncontinuar = False
            End If
        End If
        ' Reached when no customer id was passed or the customer was not found; the filter is
        ' cleared and asks for rows flagged as default container or default box.
        If Blncontinuar Then
            FltDoc.Clear()
            FltDoc.Add("PredeterminadaContenedor", FilterOperator.Equal, 1)
            FltDoc.Add("PredeterminadaCaja", FilterOperator.Equal, 1)
        End If

        DtEtiqueta = New Business.Negocio.TipoEtiqueta().Filter(FltDoc, Nothing, Nothing)

        If Not DtEtiqueta Is Nothing AndAlso DtEtiqueta.Rows.Count > 0 Then
            For Each DrEtiqueta As DataRow In DtEtiqueta.Select
                ' Each row is marked as container or box, never both. A row that matches both
                ' conditions, such as one flagged as default for both, is kept as a container
                ' type.
                If DrEtiqueta("IDTipoEtiqueta") = TipoEtiquetaContenedor OrElse DrEtiqueta("PredeterminadaContenedor") Then
                    DrEtiqueta("PredeterminadaContenedor") = 1
                    DrEtiqueta("PredeterminadaCaja") = 0
                ElseIf DrEtiqueta("IDTipoEtiqueta") = TipoEtiquetaCaja OrElse DrEtiqueta("PredeterminadaCaja") Then
                    DrEtiqueta("PredeterminadaCaja") = 1
                    DrEtiqueta("PredeterminadaContenedor") = 0
                End If
            Next
            ' The flag changes are made only on the returned table; nothing in this function
            ' writes them back.
            Return DtEtiqueta
        End If
        Return Nothing
    End Function


#End Region

#End Region

End Module
