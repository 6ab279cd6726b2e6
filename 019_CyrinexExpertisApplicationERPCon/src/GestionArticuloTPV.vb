' Turns typed point-of-sale input into changes on the in-memory lines of a sales order or delivery
' note, keeping promotion gift lines in step. LecturaArticuloCantidad parses the text into a
' DataArticuloIntro. That request then either changes an existing line of the article through
' ModificarCantidadLinea, which sends positive amounts to TratarCantidadPositiva and negative ones
' to the Descontar methods, or adds a line through NuevaLineaNoRegalo or AddLinea. Changed lines
' go through the business rules and, when General.mblnGestionPromociones is set, the touched row
' is handed to GestionPromociones. The Descontar methods pass the units still to remove through
' datIntro.Cantidad, so the order in which they run decides how a removal is shared. Option
' Compare Text makes the string comparisons here case-insensitive, including article ID matches.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Promociones
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Holds no state apart from the two marker characters; every method works on the header row and
''' lines table it is given, and several of them change the DataArticuloIntro passed in.
''' </summary>
Public Class GestionArticuloTPV
    ''' <summary>
    ''' Leading character that marks typed input as a negative quantity, that is, units to remove.
    ''' </summary>
    Public cnCHAR_NEGATIVO As String = "-"
    ''' <summary>
    ''' Separator between a quantity and the article code in typed input, as in "3*ABC".
    ''' </summary>
    Public cnCHAR_MULTIPLICADOR As String = "*"
    ''' <summary>
    ''' Parses typed input into quantity and article. It returns Nothing for empty input, for input
    ''' holding only a quantity, and for an unknown article, and shows a message in the last two
    ''' cases. Worked cases: "3*ABC" gives 3 of ABC, "-ABC" gives -1 of ABC, "-3*ABC" gives -3 of
    ''' ABC, and plain "ABC" gives 1 of ABC.
    ''' </summary>
    Function LecturaArticuloCantidad(ByVal CodArticulo As String) As Business.TPV.DataArticuloIntro


        ' Empty input falls through to End Function, so Nothing is returned without any message.
        If Length(CodArticulo) > 0 Then
            Dim es_negativo As Boolean, codigo_base As String
            Dim datIntro As New DataArticuloIntro
            CodArticulo = Trim(CodArticulo)
            datIntro.Cantidad = 1
            ' A leading minus makes the default quantity -1; the flag is also used below to skip
            ' the sign when no numeric quantity precedes the code.
            If cnCHAR_NEGATIVO = Left(CodArticulo, 1) Then
                es_negativo = True
                datIntro.Cantidad = -1
            End If
            ' InStr is 1-based and returns 0 when there is no '*', in which case codigo_base stays
            ' Nothing and is not numeric.
            Dim pos As Integer = InStr(CodArticulo, cnCHAR_MULTIPLICADOR, CompareMethod.Text)
            If pos > 0 Then
                codigo_base = Left(CodArticulo, pos - 1)
            End If
            ' A '*' as the last character means only a quantity was typed: "3*" has pos 2, equal
            ' to its length. Without a '*' pos is 0, which cannot equal the length because the
            ' text is not empty.
            If pos = CodArticulo.Length Then
                ExpertisApp.GenerateMessage("No se ha introducido un código artículo, solo cantidad.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return Nothing
            Else
                ' A numeric prefix replaces the default quantity and keeps pos at the '*', so the
                ' code starts after it. The prefix carries its own sign: "-3*ABC" gives prefix
                ' "-3", quantity -3 and pos 3.
                If IsNumeric(codigo_base) Then
                    datIntro.Cantidad = CDbl(codigo_base)
                Else
                    ' Without a numeric prefix the whole text is the code, minus the leading '-'
                    ' when present. So "X*ABC" is searched as "X*ABC", and "-ABC" as "ABC".
                    pos = 0
                    If es_negativo Then
                        pos = 1
                    End If
                End If
                ' Right keeps the characters after position pos. For "3*ABC" (length 5, pos 2) it
                ' keeps the last 3 characters, "ABC".
                datIntro.CodArticulo = Trim(Right(CodArticulo, Length(CodArticulo) - pos))

                ' Resolves the typed code through the AlbaranVentaLinea article search task for
                ' both entity types. An empty IDArticulo in the result means nothing matched.
                Dim datBuscar As AlbaranVentaLinea.DataBuscarArt = _
                    ExpertisApp.ExecuteTask(Of String, AlbaranVentaLinea.DataBuscarArt)(AddressOf AlbaranVentaLinea.BuscarArticulo, _
                    datIntro.CodArticulo)

                If Length(datBuscar.IDArticulo) = 0 Then
                    ExpertisApp.GenerateMessage("El Código de Artículo introducido no existe en el sistema.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return Nothing
                Else
                    ' The resolved article ID replaces the typed code, so every later line filter
                    ' compares against the stored ID.
                    datIntro.CodArticulo = datBuscar.IDArticulo

                    ' For serial-numbered articles the full trimmed input, including any sign or
                    ' quantity prefix, is stored as Lote. Any quantity other than 1 is forced back
                    ' to 1, or to -1 when the input began with '-'. For example, "5*SN1" ends with
                    ' quantity 1.
                    If datBuscar.NSerie Then
                        datIntro.Lote = CodArticulo
                        If datIntro.Cantidad <> 1 Then
                            datIntro.Cantidad = 1
                            If es_negativo Then
                                datIntro.Cantidad = -1
                            End If
                        End If
                    End If
                    Return datIntro
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the header row has an ID for its entity and a seller. A missing
    ''' seller shows a warning; a null header or an empty ID returns False silently through the
    ''' Function's default value.
    ''' </summary>
    Public Function ValidarDatosCabecera(ByVal Cabecera As DataRow, ByVal Entidad As Lornezo.Business.TPV.EnumEntidadArticulo) As Boolean
        Dim fieldId As String, fieldIdVendedor As String
        ' Orders keep the seller in IDVendedorTPV and delivery notes keep it in IDVendedor; any
        ' other entity leaves both field names unset.
        Select Case Entidad
            Case EnumEntidadArticulo.PedidoVenta
                fieldId = "IDPedido"
                fieldIdVendedor = "IDVendedorTPV"
            Case EnumEntidadArticulo.AlbaranVenta
                fieldId = "IDAlbaran"
                fieldIdVendedor = "IDVendedor"
        End Select

        If Cabecera IsNot Nothing Then
            If Length(Cabecera.Item(fieldId)) > 0 Then
                If Length(Cabecera.Item(fieldIdVendedor)) = 0 Then
                    ExpertisApp.GenerateMessage("El Vendedor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    Return True
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Checks a candidate line in this order: article, numeric quantity, VAT type, price. The first
    ''' failing check shows one warning and the Function returns its default False. True needs a
    ''' header with an ID and all four checks passing.
    ''' </summary>
    Public Function ValidarDatosLinea(ByVal bd As BusinessData, ByVal Cabecera As DataRow, ByVal Entidad As Lornezo.Business.TPV.EnumEntidadArticulo) As Boolean
        If Cabecera IsNot Nothing Then
            Dim fieldCant As String, fieldId As String
            Select Case Entidad
                Case EnumEntidadArticulo.PedidoVenta
                    fieldId = "IDPedido"
                    fieldCant = "QPedida"
                Case EnumEntidadArticulo.AlbaranVenta
                    fieldId = "IDAlbaran"
                    fieldCant = "QServida"
            End Select

            ' Lines are only checked once the header has its document ID; before that False is
            ' returned without a message.
            If Length(Cabecera.Item(fieldId)) > 0 Then

                If Length(bd("IDArticulo")) = 0 Then
                    ExpertisApp.GenerateMessage("El Artículo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    ' The quantity column depends on the entity: QPedida for orders, QServida for
                    ' delivery notes.
                    If Not IsNumeric(bd.Item(fieldCant)) Then
                        ExpertisApp.GenerateMessage("Cantidad no válida.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        If Length(bd.Item("IDTipoIva")) = 0 Then
                            ExpertisApp.GenerateMessage("El Tipo IVA es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Else
                            ' Price is only checked for presence, so a price of 0 passes.
                            If Length(bd.Item("Precio")) = 0 Then
                                ExpertisApp.GenerateMessage("Precio no válido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Else
                                Return True
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Entry point for changing the quantity of an article already on the document. The promotions
    ''' flag chooses between the plain path and the path that keeps gift lines in step.
    ''' </summary>
    Public Sub ModificarCantidadLinea(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)

        If Not General.mblnGestionPromociones Then
            ModificarCantidadLineaSinGestionPromociones(datIntro, Cabecera, dtLineas)
        Else
            ModificarCantidadLineaConGestionPromociones(datIntro, Cabecera, dtLineas)
        End If
    End Sub


    ''' <summary>
    ''' Adds datIntro.Cantidad to the first matching line of the article, or deletes that line when
    ''' the result is not positive. Example: a line with 2 units and input -3 gives -1, so the line
    ''' is deleted; input +1 gives 3, and the business rules are re-run with 3.
    ''' </summary>
    Sub ModificarCantidadLineaSinGestionPromociones(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)
        Dim bhLinea As BusinessHelper
        Dim CantField As String, FechaField As String
        'sólo están permitidas las cantidades positivas, si me meten cantidades negativas se anulan los artículos 
        Select Case datIntro.Entidad
            ' Any entity other than these two cases leaves bhLinea and the field names unset.
            Case EnumEntidadArticulo.PedidoVenta
                bhLinea = New Business.Negocio.PedidoVentaLinea
                CantField = "QPedida"
                FechaField = "FechaPedido"
            Case EnumEntidadArticulo.AlbaranVenta
                bhLinea = New Business.Negocio.AlbaranVentaLinea
                CantField = "QServida"
                FechaField = "FechaAlbaran"
        End Select

        Dim filter As New Filter, strFilter As String, dv As DataView


        ' Matched lines must belong to the article and must not come from an order line. For
        ' delivery notes, return lines (IDLineaAlbaranDevolucion set) are excluded as well.
        filter.Add(New StringFilterItem("IDArticulo", datIntro.CodArticulo))

        If datIntro.Entidad = EnumEntidadArticulo.AlbaranVenta Then
            filter.Add(New IsNullFilterItem("IDLineaAlbaranDevolucion"))
        End If
        filter.Add(New IsNullFilterItem("IDLineaPedido"))

        ' filterPromociones wraps the base filter and adds the promotion-room condition, so the
        ' same article rules apply together with it.
        Dim filterPromociones As New Filter
        filterPromociones.Add(filter)
        'modificamos la cantidad pendiente de promocionar
        filterPromociones.Add(New IsNullFilterItem("IDLineaPedido")) 'lineas de albaran que derivan de un pedido
        ' The Or group keeps lines whose promotion maximum is positive or absent. Lines with
        ' QMaxPendientePromocion of 0 or less are left out.
        Dim promFilterQPdtePromocion As New Filter(FilterUnionOperator.Or)
        promFilterQPdtePromocion.Add(New NumberFilterItem("QMaxPendientePromocion", FilterOperator.GreaterThan, 0))
        promFilterQPdtePromocion.Add(New IsNullFilterItem("QMaxPendientePromocion"))
        filterPromociones.Add(promFilterQPdtePromocion)

        ' Composing with AdoFilterComposer yields the text form used below as a DataView row
        ' filter.
        strFilter = filterPromociones.Compose(New AdoFilterComposer)

        ' CurrentRows leaves out deleted rows, so a line removed earlier is never picked again.
        dv = New DataView(dtLineas, strFilter, Nothing, DataViewRowState.CurrentRows)

        ' Only the first row of the view is changed, even when several lines match.
        If dv.Count > 0 Then
            'solo existe 1 linea

            Dim bd As New BusinessData(Cabecera)
            ' The business rules receive the document date under the generic name Fecha, taken
            ' from the entity's own date field.
            bd.Item("Fecha") = Cabecera(FechaField)

            If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
                'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
                bd.Item("Ticket") = True
            End If

            ' Wraps the existing line so that ApplyBusinessRule can recompute the dependent values
            ' from the new quantity.
            Dim bdLinea As New BusinessData(dv(0).Row)

            ' The new quantity is the current one plus the signed input, so negative input
            ' subtracts.
            Dim Cantidad As Double = dv(0).Row.Item(CantField) + datIntro.Cantidad
            'aplicamos los cambios si la cantidad es mayor que 0
            If Cantidad > 0 Then

                ' ApplyBusinessRule returns a BusinessData holding the recalculated line; it has
                ' to be copied back column by column before the DataRow changes.
                bdLinea = bhLinea.ApplyBusinessRule(CantField, Cantidad, bdLinea, bd)

                ' Every column of the table is overwritten from the rule result, so that result
                ' has to carry each column name.
                For Each col As DataColumn In dv.Table.Columns
                    'actualizamos la linea que va a añadirse
                    dv(0).Row.Item(col.ColumnName) = bdLinea.Item(col.ColumnName)

                Next

            ElseIf Cantidad <= 0 Then
                'Se cancela totalmente la linea.       
                dv(0).Row.Delete()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Comprueba si se puede poner la cantidad introducida a una única linea o se crea otra linea. Por eso puede ser positiva o 0.
    ''' </summary>
    ''' <param name="datIntro">Información del artículo a introducir en la línea..</param>
    ''' <param name="Cabecera">Row de cabecera.</param>
    ''' <param name="dtLineas">DataTable de lineas.</param>
    Public Sub TratarCantidadPositiva(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, _
                                      ByVal Cabecera As DataRow, _
                                      ByVal dtLineas As DataTable, _
                                      ByVal lstArticuloLineas As List(Of GestionArticuloTPV.DataInfoLineasArticulo))
        ' Places a positive quantity on gift lines that still have promotion room, then on an
        ' ordinary line. Example: 5 units with gift lines having 3 and 1 units of room. No line
        ' has room for all 5, so the first step does nothing. The lines with room 3 and 1 are
        ' filled in that order, and the last unit goes to the ordinary line or to a new line.
        ' QPendientePromoArticulo counts the units not yet placed.
        Dim QPendientePromoArticulo As Double = datIntro.Cantidad
        Dim bhLinea As BusinessHelper

        Dim lineasAdd As IEnumerable(Of GestionArticuloTPV.DataInfoLineasArticulo)

        Dim CantField As String, FechaField As String

        ' The steps below rely on this call setting bhLinea, FechaField and CantField for the
        ' entity.
        Call General.SettingEntidad(datIntro.Entidad, bhLinea, FechaField, CantField)

        ' The header copy gets Fecha from the entity's date field because the business rules read
        ' the date under that name.
        Dim bd As New BusinessData(Cabecera)
        bd.Item("Fecha") = Cabecera(FechaField)

        If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
            'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
            bd.Item("Ticket") = True
        End If


        '1.- Si existe ya el articulo de la promocion vendemos alguno
        lineasAdd = (From linea As GestionArticuloTPV.DataInfoLineasArticulo In lstArticuloLineas
                     Where linea.Regalo And linea.QPdtePromocion >= datIntro.Cantidad
                     Select linea)

        ' Step one puts every unit on the first gift line whose pending promotion room covers the
        ' whole input. lineasAdd is a deferred query, so each lineasAdd(0) re-runs the Where.
        ' QPdtePromocion is only refreshed at the end of this block, so those calls keep reaching
        ' the same line.
        If lineasAdd IsNot Nothing AndAlso lineasAdd.Count > 0 Then
            'existe mas o igual de la cantidad qeu queremos vender. Solo pasamos esa cantidad
            Dim bdLinea As New BusinessData(lineasAdd(0).Row)

            Dim QLineaAnterior As Double = Nz(bdLinea.Item(CantField), 0)
            Dim Cantidad As Double = bdLinea.Item(CantField) + datIntro.Cantidad
            bdLinea = bhLinea.ApplyBusinessRule(CantField, Cantidad, bdLinea, bd)

            For Each col As DataColumn In dtLineas.Columns
                'actualizamos la linea que va a añadirse
                lineasAdd(0).Row.Item(col.ColumnName) = bdLinea.Item(col.ColumnName)

            Next
            ' Promotion room is recomputed as maximum minus the new quantity and clamped at 0. A
            ' maximum of 4 with a new quantity of 3 leaves 1; a new quantity of 6 leaves 0.
            lineasAdd(0).Row.Item("QPendientePromocion") = Nz(lineasAdd(0).Row("QMaxPendientePromocion"), 0) - Nz(lineasAdd(0).Row.Item(CantField), 0)
            If lineasAdd(0).Row.Item("QPendientePromocion") < 0 Then
                lineasAdd(0).Row.Item("QPendientePromocion") = 0
            End If
            ' The cached value in the info object is refreshed so that the later queries over
            ' lstArticuloLineas see the reduced room.
            lineasAdd(0).QPdtePromocion = lineasAdd(0).Row.Item("QPendientePromocion")
            'no hay mas cantidad que consumir
            QPendientePromoArticulo = QPendientePromoArticulo - datIntro.Cantidad
            '1.1.-Anadimos las demas cantidades a las demas promos 
        End If
        ' Step two spreads the remainder over gift lines that have some room, largest room first.
        ' The Where compares room against the original input quantity, not against the remainder.
        If QPendientePromoArticulo > 0 Then
            Dim DevolverProductosPromocionesConHueco = (From linea As GestionArticuloTPV.DataInfoLineasArticulo In lstArticuloLineas
                                                        Where linea.Regalo And linea.QPdtePromocion > 0 And linea.QPdtePromocion < datIntro.Cantidad
                                                        Select linea Order By linea.QPdtePromocion Descending)
            For Each linea As GestionArticuloTPV.DataInfoLineasArticulo In DevolverProductosPromocionesConHueco
                Dim LineaDevol = New BusinessData(linea.Row)
                Dim QLayaAnterior As Double = Nz(LineaDevol.Item(CantField), 0)
                Dim QPdtePromoCalculada As Double = 0
                ' Each line takes the smaller of its room and the units still to place; room 3
                ' with 2 units remaining takes 2.
                If linea.QPdtePromocion > QPendientePromoArticulo Then
                    QPdtePromoCalculada = QPendientePromoArticulo
                Else
                    QPdtePromoCalculada = linea.QPdtePromocion
                End If
                ' If a line would take nothing, the spreading stops without touching the remaining
                ' lines.
                If QPdtePromoCalculada > 0 Then
                    Dim CantidadCalculada As Double = LineaDevol.Item(CantField) + QPdtePromoCalculada
                    LineaDevol = bhLinea.ApplyBusinessRule(CantField, CantidadCalculada, LineaDevol, bd)
                    For Each col As DataColumn In dtLineas.Columns
                        'actualizamos la linea que va a añadirse
                        linea.Row.Item(col.ColumnName) = LineaDevol.Item(col.ColumnName)
                    Next
                    ' Same room recomputation as in step one: maximum minus the new quantity,
                    ' never below 0.
                    linea.Row.Item("QPendientePromocion") = Nz(linea.Row.Item("QMaxPendientePromocion"), 0) - Nz(linea.Row.Item(CantField), 0)
                    If linea.Row.Item("QPendientePromocion") < 0 Then
                        linea.Row.Item("QPendientePromocion") = 0
                    End If
                    linea.QPdtePromocion = linea.Row.Item("QPendientePromocion")
                    ' The remainder shrinks by the units just placed; the loop stops as soon as it
                    ' reaches 0.
                    QPendientePromoArticulo = QPendientePromoArticulo - QPdtePromoCalculada
                Else
                    Exit For
                End If
                If QPendientePromoArticulo <= 0 Then
                    Exit For
                End If
            Next
        End If
        ' Step three puts any units still unplaced on an ordinary (non-gift) line, or creates one
        ' through AddLinea when there is none.
        If QPendientePromoArticulo > 0 Then
            'existe menos de la cantidad qeu queremos vender.
            '3.- Metemos la linea sin promocion de la cantidad que no tenga promoción
            lineasAdd = (From linea As GestionArticuloTPV.DataInfoLineasArticulo In lstArticuloLineas
                         Where Not linea.Regalo
                         Select linea)
            ' Only the first non-gift line in the list receives the units.
            If lineasAdd IsNot Nothing AndAlso lineasAdd.Count > 0 Then
                'solo existe 1 linea
                Dim bdLinea As New BusinessData(lineasAdd(0).Row)
                Dim QLayaAnterior As Double = Nz(bdLinea.Item(CantField), 0)
                Dim Cantidad As Double = bdLinea.Item(CantField) + QPendientePromoArticulo
                bdLinea = bhLinea.ApplyBusinessRule(CantField, Cantidad, bdLinea, bd)
                For Each col As DataColumn In dtLineas.Columns
                    'actualizamos la linea que va a añadirse
                    lineasAdd(0).Row.Item(col.ColumnName) = bdLinea.Item(col.ColumnName)

                Next
                ' If the rule result links the line to a promotion line and carries promotion data
                ' with rows, the promotion engine is run on the changed row so that dependent gift
                ' lines can be recalculated.
                If General.mblnGestionPromociones AndAlso Nz(bdLinea("IDPromocionLinea"), -1) <> -1 _
                        AndAlso bdLinea("DatosPromocion") IsNot Nothing Then
                    Dim dtPromociones As DataTable = bdLinea("DatosPromocion")
                    If dtPromociones.Rows.Count > 0 Then
                        ' The arguments fall back to an empty promotion ID, to -1 and to Nothing
                        ' when the rule result lacks those keys. The fifth argument is 0 in every
                        ' DataGetPromociones call of this class.
                        Dim vDataPromocion = New DataGetPromociones(Cabecera, dtLineas, _
                            bdLinea("IDArticulo"), bdLinea(CantField), 0, IIf(bdLinea.ContainsKey("IDPromocion"),
                            bdLinea("IDPromocion") & String.Empty, String.Empty), _
                            IIf(bdLinea.ContainsKey("IDPromocionLinea"), Nz(bdLinea("IDPromocionLinea"), -1), -1), _
                            IIf(bdLinea.ContainsKey("DatosPromocion"), bdLinea("DatosPromocion"), Nothing), _
                             datIntro.TipoLineaPorDefecto, datIntro.Entidad)

                        ' RowModificada points the engine at the DataRow held in the table, not at
                        ' the BusinessData copy.
                        vDataPromocion.RowModificada = lineasAdd(0).Row
                        Dim vGestionPromocion = New GestionPromociones
                        vGestionPromocion.Promociones(vDataPromocion)
                    End If
                End If
            Else
                ' The remainder is written into the caller's datIntro, so after this call its
                ' Cantidad no longer holds the original input.
                datIntro.Cantidad = QPendientePromoArticulo
                AddLinea(datIntro, Cabecera, dtLineas)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Comprueba si se puede quitar la cantidad a una única linea o se quita de varias linea.
    ''' </summary>
    ''' <param name="datIntro">Información del artículo a introducir en la línea..</param>
    ''' <param name="Cabecera">Row de cabecera.</param>
    ''' <param name="dtLineas">DataTable de lineas.</param>
    Public Sub TratarCantidadNegativa(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, _
                                      ByVal Cabecera As DataRow, _
                                      ByVal dtLineas As DataTable, _
                                      ByVal lstArticuloLineas As List(Of GestionArticuloTPV.DataInfoLineasArticulo))

        ' Removes units of an article by chaining the Descontar methods, which pass the units
        ' still to remove to one another through datIntro.Cantidad.
        Dim bhLinea As BusinessHelper
        Dim FechaField As String, CantField As String
        'sólo están permitidas las cantidades positivas, si me meten cantidades negativas se anulan los artículos 
        Call General.SettingEntidad(datIntro.Entidad, bhLinea, FechaField, CantField)

        Dim bd As New BusinessData(Cabecera)
        bd.Item("Fecha") = Cabecera(FechaField)


        If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
            'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
            bd.Item("Ticket") = True
        End If


        ' The plain method runs first. When it changes or deletes a line it sets datIntro.Cantidad
        ' to 0, and both promotion methods then do nothing because they only act on a negative
        ' quantity. They act when the quantity is still negative: either no line matched, or the
        ' matched ordinary line still has live gift lines for its promotion.
        DescontarCantidadLineaSinGestionPromociones(datIntro, Cabecera, dtLineas)
        If General.mblnGestionPromociones Then
            ' Gift lines are drawn down before ordinary promoted lines, and the gift method passes
            ' on whatever units it could not absorb.
            DescontarCantidadLineaRegaloGestionPromociones(datIntro, Cabecera, dtLineas)
            DescontarCantidadLineaNoRegaloGestionPromociones(datIntro, Cabecera, dtLineas)
        End If
    End Sub

    ''' <summary>
    ''' Devuelte artículos no regalado.
    ''' </summary>
    ''' <param name="datIntro">Información del artículo a introducir en la línea..</param>
    ''' <param name="Cabecera">Row de cabecera.</param>
    ''' <param name="dtLineas">DataTable de lineas.</param>
    Public Sub DescontarCantidadLineaNoRegaloGestionPromociones(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)

        ' Zero or positive quantities leave every line untouched; only a negative remainder is
        ' removed.
        If datIntro.Cantidad >= 0 Then 'Para quitar cantidad, no metida
        Else 'Para quitar cantidad
            Dim filter As Filter, strFilter As String, bhLinea As BusinessHelper
            Dim CantField As String, FechaField As String
            'sólo están permitidas las cantidades positivas, si me meten cantidades negativas se anulan los artículos 
            Call General.SettingEntidad(datIntro.Entidad, bhLinea, FechaField, CantField)


            filter = New Filter(FilterUnionOperator.Or)
            filter.Add(New StringFilterItem("IDArticulo", datIntro.CodArticulo))

            Dim filterF As New Filter
            filterF.Add(filter)
            ' Targets an ordinary line of the article that has no promotion room (maximum 0 or
            ' absent) and does not come from an order line. A null test on IDPromocionLinea with
            ' the flag False is also applied.
            filterF.Add(New BooleanFilterItem("Regalo", False))
            filterF.Add(New IsNullFilterItem("IDLineaPedido"))
            Dim filterQMaxPdtePromo As New Filter(FilterUnionOperator.Or)
            filterQMaxPdtePromo.Add(New NumberFilterItem("QMaxPendientePromocion", FilterOperator.Equal, 0))
            filterQMaxPdtePromo.Add(New IsNullFilterItem("QMaxPendientePromocion"))
            filterF.Add(filterQMaxPdtePromo)
            filterF.Add(New IsNullFilterItem("IDPromocionLinea", False))


            strFilter = filterF.Compose(New AdoFilterComposer)

            Dim dv As DataView
            ' CurrentRows again keeps deleted lines out of the choice, and only the first matching
            ' row is used.
            dv = New DataView(dtLineas, strFilter, Nothing, DataViewRowState.CurrentRows)
            If dv.Count > 0 Then
                ' Only acts when the line still has units and the same promotion line has at least
                ' one live gift line. This is exactly the case that
                ' DescontarCantidadLineaSinGestionPromociones returns from without changes.
                If dv(0).Row.Item(CantField) > 0 Then
                    Dim lista_regalos = (From linea As DataRow In dtLineas
                                         Where linea.RowState <> DataRowState.Deleted AndAlso linea.Item("Regalo") AndAlso Not linea.IsNull("IDPromocionLinea") AndAlso linea.Item("IDPromocionLinea") = dv(0).Row.Item("IDPromocionLinea")).ToList()
                    If lista_regalos IsNot Nothing AndAlso lista_regalos.Count > 0 Then
                        ' Keeps the promotion line ID from before the business rule, or -1 when
                        ' there is none, for the engine call in the Else branch below.
                        Dim IDPromocionLineaAnterior As Integer = Nz(dv(0).Row("IDPromocionLinea"), -1)
                        Dim bd As New BusinessData(Cabecera)
                        bd.Item("Fecha") = Cabecera(FechaField)

                        If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
                            'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
                            bd.Item("Ticket") = True
                        End If


                        Dim LineaDevol = New BusinessData(dv(0).Row)
                        ' The line is clamped at 0 and the part it cannot absorb stays in
                        ' datIntro.Cantidad: 2 units with input -5 give a line of 0 and a
                        ' remainder of -3.
                        Dim Cantidad As Double = dv(0).Row.Item(CantField) + datIntro.Cantidad
                        If Cantidad < 0 Then
                            Cantidad = 0
                            datIntro.Cantidad += dv(0).Row(CantField)
                        End If
                        LineaDevol = bhLinea.ApplyBusinessRule(CantField, Cantidad, LineaDevol, bd)

                        Dim IDPromocionLinea As Integer = -1
                        ' Copies the rule result back, but skips IDPromocionLinea when the result
                        ' has none, so the row keeps its link. When that column is copied, the
                        ' row's previous value is saved in IDPromocionLinea first.
                        For Each col As DataColumn In dv.Table.Columns
                            If col.ColumnName = "IDPromocionLinea" AndAlso Length(LineaDevol.Item(col.ColumnName)) <= 0 Then
                                Continue For
                            End If
                            If col.ColumnName = "IDPromocionLinea" Then
                                IDPromocionLinea = dv(0).Row(col.ColumnName)
                            End If
                            dv(0).Row.Item(col.ColumnName) = LineaDevol.Item(col.ColumnName)

                        Next
                        'obtener el id de promoLinea de la linea de devolucion y anterior
                        If General.mblnGestionPromociones AndAlso _
                            (Nz(LineaDevol.Item("IDPromocionLinea"), -1) <> -1 OrElse Nz(dv(0).Row.Item("IDPromocionLinea"), -1) <> -1) Then

                            ' If the result carries promotion data, the engine gets the ID saved
                            ' in the copy loop as the previous promotion line; that ID stays -1
                            ' when the column was skipped. Otherwise it gets the ID read before
                            ' the rule. In both branches Descontando tells the engine that units
                            ' are being removed.
                            Dim dtPromociones As DataTable = LineaDevol.Item("DatosPromocion")
                            If dtPromociones IsNot Nothing AndAlso dtPromociones.Rows.Count > 0 Then
                                Dim vDataPromocion = New DataGetPromociones(Cabecera, dtLineas, LineaDevol.Item("IDArticulo"), LineaDevol.Item(CantField), 0, _
                                                                    IIf(LineaDevol.ContainsKey("IDPromocion"), LineaDevol.Item("IDPromocion") & String.Empty, String.Empty), _
                                                                    IIf(LineaDevol.ContainsKey("IDPromocionLinea"), Nz(LineaDevol.Item("IDPromocionLinea"), -1), -1), _
                                                                     (IIf(LineaDevol.ContainsKey("DatosPromocion"), LineaDevol.Item("DatosPromocion"), Nothing)), _
                                                                     datIntro.TipoLineaPorDefecto, datIntro.Entidad)

                                ' The engine works on the table row, which already holds the
                                ' reduced quantity.
                                vDataPromocion.RowModificada = dv(0).Row
                                vDataPromocion.IDPromocionLineaAnterior = IDPromocionLinea
                                vDataPromocion.Descontando = True

                                Dim vGestionPromocion = New GestionPromociones
                                vGestionPromocion.Promociones(vDataPromocion)
                            Else
                                'Hemos tocado una línea la hemos modificado o borrado.
                                Dim vDataPromocion As New DataGetPromociones(Cabecera, dtLineas, LineaDevol.Item("IDArticulo"), LineaDevol.Item(CantField), 0, _
                                                                            IIf(LineaDevol.ContainsKey("IDPromocion"), LineaDevol.Item("IDPromocion") & String.Empty, String.Empty), _
                                                                            IIf(LineaDevol.ContainsKey("IDPromocionLinea"), Nz(LineaDevol.Item("IDPromocionLinea"), -1), -1), _
                                                                            (IIf(LineaDevol.ContainsKey("DatosPromocion"), LineaDevol.Item("DatosPromocion"), Nothing)), _
                                                                            datIntro.TipoLineaPorDefecto, datIntro.Entidad)
                                vDataPromocion.RowModificada = dv(0).Row
                                vDataPromocion.IDPromocionLineaAnterior = IDPromocionLineaAnterior
                                vDataPromocion.Descontando = True
                                Dim vGestionPromocion = New GestionPromociones
                                vGestionPromocion.Promociones(vDataPromocion)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Extrae de las líneas regalo y se ocupa de recálcularas..
    ''' </summary>
    ''' <param name="datIntro">Información del artículo a introducir en la línea..</param>
    ''' <param name="Cabecera">Row de cabecera.</param>
    ''' <param name="dtLineas">DataTable de lineas.</param>
    Public Sub DescontarCantidadLineaRegaloGestionPromociones(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)
        ' Takes the removal from the first gift line of the article that still has units and
        ' passes any excess back through datIntro.Cantidad. Example: a gift line with 2 units and
        ' input -3 drops to 0, and datIntro.Cantidad becomes -1 for the ordinary-line method that
        ' runs next.
        If datIntro.Cantidad >= 0 Then 'Para quitar cantidad, no metida
        Else 'Para quitar cantidad
            Dim bhLinea As BusinessHelper
            Dim FechaField, CantField As String
            Dim esAlbaran As Boolean = False
            Select Case datIntro.Entidad
                Case EnumEntidadArticulo.PedidoVenta
                    bhLinea = New Business.Negocio.PedidoVentaLinea
                    CantField = "QPedida"
                    FechaField = "FechaPedido"
                Case EnumEntidadArticulo.AlbaranVenta
                    bhLinea = New Business.Negocio.AlbaranVentaLinea
                    CantField = "QServida"
                    FechaField = "FechaAlbaran"
                    esAlbaran = True
            End Select
            ' The Or union holds a single item, so all it does is wrap the article match.
            Dim filter As New Filter(FilterUnionOperator.Or)
            filter.Add(New StringFilterItem("IDArticulo", datIntro.CodArticulo))
            Dim filterF As New Filter
            filterF.Add(filter)
            filterF.Add(New IsNullFilterItem("IDLineaPedido"))
            If esAlbaran Then
                filterF.Add(New IsNullFilterItem("IDLineaAlbaranDevolucion"))
            End If
            ' Only gift lines whose promotion maximum compares as 0 or more are taken, and return
            ' and order-derived lines are excluded.
            filterF.Add(New BooleanFilterItem("Regalo", True))
            filterF.Add(New NumberFilterItem("QMaxPendientePromocion", FilterOperator.GreaterThanOrEqual, 0))
            Dim strFilter = filterF.Compose(New AdoFilterComposer)

            Dim dvRegalo As DataView = New DataView(dtLineas, strFilter, Nothing, DataViewRowState.CurrentRows)
            If dvRegalo.Count > 0 Then ' Existe el articulos regalo
                ' If an ordinary line of the same article belongs to this gift's promotion line
                ' and has no promotion maximum, nothing changes here and the remainder stays in
                ' datIntro.Cantidad.
                Dim lista_lineas = (From linea As DataRow In dtLineas
                                    Where linea.RowState <> DataRowState.Deleted AndAlso Not linea.Item("Regalo") AndAlso Not linea.IsNull("IDPromocionLinea") AndAlso linea.Item("IDPromocionLinea") = dvRegalo(0).Row.Item("IDPromocionLinea") AndAlso linea.IsNull("QMaxPendientePromocion") AndAlso linea.Item("IDArticulo") = datIntro.CodArticulo).ToList()
                If lista_lineas IsNot Nothing AndAlso lista_lineas.Count > 0 Then
                    Exit Sub
                End If
                ' A gift line already at 0 units is left alone, and the remainder passes on
                ' unchanged.
                If dvRegalo(0).Row.Item(CantField) > 0 Then 'Existe cantidad del articulo regalado

                    Dim bd As New BusinessData(Cabecera)
                    bd.Item("Fecha") = Cabecera(FechaField)

                    If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
                        'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
                        bd.Item("Ticket") = True
                    End If

                    Dim LineaDevolRegalo = New BusinessData(dvRegalo(0).Row)
                    Dim QLayaAnterior As Double = dvRegalo(0).Row.Item(CantField)
                    Dim Cantidad As Double = dvRegalo(0).Row.Item(CantField) + datIntro.Cantidad
                    ' When the gift line cannot absorb the whole removal it goes to 0 and its
                    ' units are taken off the remainder. Otherwise the remainder becomes 0, so the
                    ' next method does nothing.
                    If Cantidad < 0 Then
                        'quitamos la cantidad pendiente en la linea principla
                        Cantidad = 0
                        datIntro.Cantidad += dvRegalo(0).Row(CantField)
                    Else
                        datIntro.Cantidad = 0
                    End If
                    ' The rules are re-run with the clamped quantity, so they never see a negative
                    ' value on a gift line.
                    LineaDevolRegalo = bhLinea.ApplyBusinessRule(CantField, Cantidad, LineaDevolRegalo, bd)

                    ' Promotion room is recomputed on the rule result before the copy, as maximum
                    ' minus the new quantity and clamped at 0. A maximum of 3 with 1 unit left
                    ' gives 2.
                    LineaDevolRegalo("QPendientePromocion") = Nz(LineaDevolRegalo("QMaxPendientePromocion"), 0) - Nz(LineaDevolRegalo(CantField), 0)
                    If LineaDevolRegalo("QPendientePromocion") < 0 Then
                        LineaDevolRegalo("QPendientePromocion") = 0
                    End If
                    ' Every table column is then overwritten from the rule result, including the
                    ' recomputed room.
                    For Each col As DataColumn In dvRegalo.Table.Columns
                        'actualizamos la linea que va a añadirse
                        dvRegalo(0).Row.Item(col.ColumnName) = LineaDevolRegalo.Item(col.ColumnName)

                    Next
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the removal to the first ordinary or still-promotable line of the article. It resets
    ''' datIntro.Cantidad to 0 whenever it changes or deletes a line, so no excess beyond that
    ''' line's units carries on. Example: a line with 2 units and input -5 is deleted and nothing is
    ''' carried further.
    ''' </summary>
    Public Sub DescontarCantidadLineaSinGestionPromociones(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)
        Dim bhLinea As BusinessHelper
        Dim CantField As String, FechaField As String
        Dim esAlbaran As Boolean = False
        'sólo están permitidas las cantidades positivas, si me meten cantidades negativas se anulan los artículos 
        Select Case datIntro.Entidad
            Case EnumEntidadArticulo.PedidoVenta
                bhLinea = New Business.Negocio.PedidoVentaLinea
                CantField = "QPedida"
                FechaField = "FechaPedido"
            Case EnumEntidadArticulo.AlbaranVenta
                bhLinea = New Business.Negocio.AlbaranVentaLinea
                CantField = "QServida"
                FechaField = "FechaAlbaran"
                esAlbaran = True
        End Select
        Dim filter As New Filter(FilterUnionOperator.Or)
        Dim filterF As Filter, strFilter As String, dv As DataView

        filter.Add(New StringFilterItem("IDArticulo", datIntro.CodArticulo))

        filterF = New Filter
        filterF.Add(filter)
        filterF.Add(New IsNullFilterItem("IDLineaPedido"))
        If esAlbaran Then
            filterF.Add(New IsNullFilterItem("IDLineaAlbaranDevolucion"))
        End If
        ' Lines with a positive or absent promotion maximum qualify, which covers ordinary lines
        ' and gift lines that still have room.
        Dim filterProm = New Filter(FilterUnionOperator.Or)
        filterProm.Add(New NumberFilterItem("QMaxPendientePromocion", FilterOperator.GreaterThan, 0))
        filterProm.Add(New IsNullFilterItem("QMaxPendientePromocion"))
        filterF.Add(filterProm)


        strFilter = filterF.Compose(New AdoFilterComposer)

        dv = New DataView(dtLineas, strFilter, Nothing, DataViewRowState.CurrentRows)
        If dv.Count > 0 Then

            ' An ordinary line tied to a promotion that still has live gift lines is left to the
            ' promotion-aware methods. Returning here keeps datIntro.Cantidad negative so that
            ' those methods act.
            If Not Nz(dv(0).Row("Regalo"), False) AndAlso _
                Nz(dv(0).Row("IDPromocionLinea"), 0) <> 0 Then
                Dim lista_regalos = (From linea As DataRow In dtLineas
                                     Where linea.RowState <> DataRowState.Deleted AndAlso linea.Item("Regalo") AndAlso Not linea.IsNull("IDPromocionLinea") AndAlso linea.Item("IDPromocionLinea") = dv(0).Row.Item("IDPromocionLinea")).ToList()
                If lista_regalos IsNot Nothing AndAlso lista_regalos.Count > 0 Then
                    Exit Sub
                End If
            End If
            ' Header copy with the document date and, for orders, the Ticket flag, as required by
            ' the business rules.
            Dim bd As New BusinessData(Cabecera)
            bd.Item("Fecha") = Cabecera(FechaField)

            If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
                'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
                bd.Item("Ticket") = True
            End If

            Dim LineaDevol = New BusinessData(dv(0).Row)
            ' Positive results go through the business rules, while zero or less deletes the line
            ' outright. With 3 units, input -1 gives 2 and input -3 deletes the line.
            Dim Cantidad As Double = dv(0).Row.Item(CantField) + datIntro.Cantidad
            If Cantidad > 0 Then
                datIntro.Cantidad = 0
                LineaDevol = bhLinea.ApplyBusinessRule(CantField, Cantidad, LineaDevol, bd)

                For Each col As DataColumn In dv.Table.Columns
                    'actualizamos la linea que va a añadirse
                    dv(0).Row.Item(col.ColumnName) = LineaDevol.Item(col.ColumnName)
                Next
            ElseIf Cantidad <= 0 Then
                'Se cancela totalmente la linea.
                datIntro.Cantidad = 0
                dv(0).Row.Delete()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Snapshot of one document line of an article, built by
    ''' ModificarCantidadLineaConGestionPromociones. Row keeps the link to the DataRow so that
    ''' changes can be written back, and TratarCantidadPositiva keeps QPdtePromocion in step with
    ''' the row.
    ''' </summary>
    Public Class DataInfoLineasArticulo
        Public IDArticulo As String
        ''' <summary>
        ''' Quantity in the entity's quantity column when the snapshot was taken.
        ''' </summary>
        Public QLinea As Double
        ''' <summary>
        ''' True for promotion gift lines, which the positive-quantity steps fill first.
        ''' </summary>
        Public Regalo As Boolean
        Public IDPromocion As String
        Public IDLineaPromocion As Integer
        ''' <summary>
        ''' Remaining promotion room, read from QPendientePromocion; 0 when the column is missing or
        ''' null.
        ''' </summary>
        Public QPdtePromocion As Double
        ''' <summary>
        ''' Promotion maximum, read from QMaxPendientePromocion; 0 when the column is missing or
        ''' null.
        ''' </summary>
        Public QMaxPromocion As Double
        Public PromocionCompleta As Boolean
        Public Row As DataRow
        Public Sub New(ByVal IDArticulo As String, ByVal QLinea As Double, ByVal Regalo As Boolean, ByVal IDPromocion As String, ByVal IDLineaPromocion As Integer, ByVal QPdtePromocion As Double, ByVal QMaxPromocion As Double)
            Me.IDArticulo = IDArticulo
            Me.QLinea = QLinea
            Me.Regalo = Regalo

            ' An empty promotion ID leaves IDPromocion as Nothing, and -1 leaves IDLineaPromocion
            ' at its default of 0.
            If Length(IDPromocion) > 0 Then Me.IDPromocion = IDPromocion
            If IDLineaPromocion <> -1 Then Me.IDLineaPromocion = IDLineaPromocion
            Me.QPdtePromocion = QPdtePromocion
            Me.QMaxPromocion = QMaxPromocion
        End Sub
    End Class
    ''' <summary>
    ''' Modificamos las lineas de promociones que consumen el artículo que le pasamos por parámetro.
    ''' </summary>
    ''' <param name="datIntro">información del articulo que se va a añadir a la fila.</param>
    ''' <param name="Cabecera">Fila con las caberas del documento.</param>
    ''' <param name="dtLineas">Datatable donde vamos almacenando todas las lineas del documento afecto.</param>
    Public Sub ModificarCantidadLineaConGestionPromociones _
        (ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, _
         ByVal dtLineas As DataTable)
        Dim ArticuloRegalo As Boolean = False
        Dim PedidoEsCompleto As Boolean = False

        Dim bhLinea As BusinessHelper
        Dim CantField As String, FechaField As String
        Dim lineas_afectadas As List(Of DataRow)
        ' The quantity field set by this call is used to read each line's quantity into the
        ' snapshots.
        Call General.SettingEntidad(datIntro.Entidad, bhLinea, FechaField, CantField)

        Select Case datIntro.Entidad
            Case EnumEntidadArticulo.AlbaranVenta
                ' A delivery note line counts only when it is live, of this article, not a return,
                ' not from an order line and not a child line. For orders only deleted and child
                ' lines are excluded.
                lineas_afectadas = (From lin As DataRow In dtLineas _
                                    Where lin.RowState <> DataRowState.Deleted _
                                        AndAlso lin.Field(Of String)("IdArticulo", DataRowVersion.Current) = datIntro.CodArticulo _
                                        AndAlso lin.IsNull("IDLineaAlbaranDevolucion") _
                                        AndAlso lin.IsNull("IDLineaPedido") _
                                        AndAlso lin.IsNull("IDLineaPadre") _
                                        Select lin).ToList
            Case EnumEntidadArticulo.PedidoVenta
                lineas_afectadas = (From lin As DataRow In dtLineas _
                                    Where lin.RowState <> DataRowState.Deleted _
                                        AndAlso lin.Field(Of String)("IdArticulo", DataRowVersion.Current) = datIntro.CodArticulo _
                                        AndAlso lin.IsNull("IDLineaPadre") _
                                        Select lin).ToList
        End Select

        ' When the document has no line of this article, nothing happens here.
        If lineas_afectadas IsNot Nothing AndAlso lineas_afectadas.Count > 0 Then

            Dim list_lineas As New List(Of GestionArticuloTPV.DataInfoLineasArticulo)
            Dim info_linea As GestionArticuloTPV.DataInfoLineasArticulo
            ' Each snapshot keeps its DataRow. Missing columns or null values for promotion room
            ' and maximum become 0, and a null IDPromocionLinea becomes -1.
            For Each linea As DataRow In lineas_afectadas
                info_linea = New DataInfoLineasArticulo( _
                    CType(linea("IDArticulo"), String), _
                    CType(linea(CantField), Double), _
                    CType(linea("Regalo"), Boolean), _
                    CType(linea("IDPromocion") & String.Empty, String), _
                    CType(Nz(linea("IDPromocionLinea"), -1), Integer), _
                    IIf(linea.Table.Columns.Contains("QPendientePromocion"), Nz(linea("QPendientePromocion"), 0), 0), _
                    IIf(linea.Table.Columns.Contains("QMaxPendientePromocion"), Nz(linea("QMaxPendientePromocion"), 0), 0))
                info_linea.Row = linea
                list_lineas.Add(info_linea)
            Next
            ' A zero quantity changes nothing. Positive input fills promotion room first, and
            ' negative input removes units through the Descontar chain.
            If datIntro.Cantidad > 0 Then
                TratarCantidadPositiva(datIntro, Cabecera, dtLineas, list_lineas)

            ElseIf datIntro.Cantidad < 0 Then
                TratarCantidadNegativa(datIntro, Cabecera, dtLineas, list_lineas)

            End If
        End If
    End Sub

    'anadimos una lina nueva de prodciuto que no sea regalo
    ''' <summary>
    ''' Mira si se permite o no añadir el artículo seleccionado. Añade la fila
    ''' </summary>
    Public Sub NuevaLineaNoRegalo(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow _
                                  , ByVal dtLineas As DataTable)


        ' Same dispatch on the promotions flag as ModificarCantidadLinea, here for adding a new
        ' line.
        If Not General.mblnGestionPromociones Then
            NuevaLineaNoRegaloSinGestionPromociones(datIntro, Cabecera, dtLineas)
        Else
            NuevaLineaNoRegaloConGestionPromociones(datIntro, Cabecera, dtLineas)
        End If

    End Sub


    ''' <summary>
    ''' Creates, validates and appends a new line for the article. Defaults are loaded, the
    ''' new-article business task computes the line, and the row is added only when
    ''' ValidarDatosLinea accepts it.
    ''' </summary>
    Sub NuevaLineaNoRegaloSinGestionPromociones(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)
        'objeto de bd que nos servira para comprobar reglas de negocio
        Dim bhLinea As BusinessHelper
        'Si realmente el albaran ya esta en la base de datos, se pueden realizan comprobaciones de Stock
        Dim isTicket As Boolean
        Dim CantField As String, FechaField As String, QPField As String
        Dim bdCabecera As New BusinessData(Cabecera)
        ' The later steps rely on this call setting the helper and the date, quantity and QPField
        ' names for the entity.
        Call General.SettingEntidad(datIntro.Entidad, bhLinea, FechaField, CantField, QPField)

        If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
            'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
            bdCabecera.Item("Ticket") = True
            isTicket = True
        End If
        bdCabecera.Item("Fecha") = Cabecera(FechaField)

        Dim drNew As DataRow
        drNew = dtLineas.NewRow()
        'incializamos los campos por defecto.

        drNew.Item(QPField) = Cabecera(QPField)
        ' Orders take the header tariff here; delivery notes get it inside LoadDefaultValues.
        If isTicket Then
            drNew.Item("IDTarifa") = Cabecera("IDTarifa")
        End If
        ' Defaults are loaded before the business task, so its calculations start from zeroed
        ' prices and the header's discount.
        Call LoadDefaultValues(datIntro, drNew, Cabecera)
        Dim bdLinea As BusinessData
        bdLinea = New BusinessData(drNew)

        Dim data As New DataBusinessRulesNewArticuloTPV(datIntro, bdLinea, bdCabecera)
        ' The task returns a data object whose Current holds the computed line; the article data
        ' it carries back is used by the promotion variant.
        data = ExpertisApp.ExecuteTask(Of DataBusinessRulesNewArticuloTPV, DataBusinessRulesNewArticuloTPV)(AddressOf Business.TPV.General.BusinessRulesNewArticuloTPV, data)

        'Cargar los datos calculados en el row
        bdLinea = data.Current

        ' A rejected line is simply not added; the warning comes from ValidarDatosLinea.
        If ValidarDatosLinea(bdLinea, Cabecera, datIntro.Entidad) Then

            ' The new row is still detached, so writing every column here has no effect on the
            ' table until Rows.Add.
            For Each column As DataColumn In dtLineas.Columns
                drNew.Item(column.ColumnName) = bdLinea.Item(column.ColumnName)
            Next

            ' Places the line after the highest existing number. Compute returns DBNull on an
            ' empty table and Nz turns that into 0, so the first line gets 1; existing numbers 1,
            ' 2 and 5 give 6.
            drNew.Item("IDOrdenLinea") = Nz(dtLineas.Compute("MAX(IDOrdenLinea)", Nothing), 0) + 1

            dtLineas.Rows.Add(drNew)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the plain variant, but after appending it always runs the promotion engine on
    ''' the new row, using the default line type returned by the business task.
    ''' </summary>
    Sub NuevaLineaNoRegaloConGestionPromociones(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)
        'objeto de bd que nos servira para comprobar reglas de negocio
        Dim bhLinea As BusinessHelper
        'Si realmente el albaran ya esta en la base de datos, se pueden realizan comprobaciones de Stock
        Dim isTicket As Boolean
        Dim CantField As String, FechaField As String, QPField As String
        Dim bdCabecera As New BusinessData(Cabecera)
        Call General.SettingEntidad(datIntro.Entidad, bhLinea, FechaField, CantField, QPField)

        If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
            'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
            bdCabecera.Item("Ticket") = True
            isTicket = True
        End If
        bdCabecera.Item("Fecha") = Cabecera(FechaField)

        Dim drNew As DataRow
        drNew = dtLineas.NewRow()
        'incializamos los campos por defecto.

        drNew.Item(QPField) = Cabecera(QPField)
        If isTicket Then
            drNew.Item("IDTarifa") = Cabecera("IDTarifa")
        End If
        Call LoadDefaultValues(datIntro, drNew, Cabecera)
        Dim bdLinea As BusinessData
        bdLinea = New BusinessData(drNew)

        Dim data As New DataBusinessRulesNewArticuloTPV(datIntro, bdLinea, bdCabecera)
        data = ExpertisApp.ExecuteTask(Of DataBusinessRulesNewArticuloTPV, DataBusinessRulesNewArticuloTPV)(AddressOf Business.TPV.General.BusinessRulesNewArticuloTPV, data)

        'Cargar los datos calculados en el row
        bdLinea = data.Current

        If ValidarDatosLinea(bdLinea, Cabecera, datIntro.Entidad) Then

            For Each column As DataColumn In dtLineas.Columns
                drNew.Item(column.ColumnName) = bdLinea.Item(column.ColumnName)
            Next

            drNew.Item("IDOrdenLinea") = Nz(dtLineas.Compute("MAX(IDOrdenLinea)", Nothing), 0) + 1

            dtLineas.Rows.Add(drNew)

            Dim vDataPromocion As New DataGetPromociones(Cabecera, dtLineas, _
                                                       bdLinea("IDArticulo"), bdLinea(CantField), 0, _
                                                       IIf(bdLinea.ContainsKey("IDPromocion"),
                                                           bdLinea("IDPromocion") & String.Empty, String.Empty), _
                                                       IIf(bdLinea.ContainsKey("IDPromocionLinea"),
                                                           Nz(bdLinea("IDPromocionLinea"), -1), -1), _
                                                           IIf(bdLinea.ContainsKey("DatosPromocion"), _
                                                               bdLinea("DatosPromocion"), Nothing), _
                                                        data.DatosArticuloIntro.TipoLineaPorDefecto, datIntro.Entidad)

            ' The engine receives the row already added to the table, so it can work alongside the
            ' rest of the lines.
            vDataPromocion.RowModificada = drNew
            Dim vGestionPromocion = New GestionPromociones

            vGestionPromocion.Promociones(vDataPromocion)

        End If
    End Sub

    ''' <summary>
    ''' Fills a fresh line with entity defaults before the business task runs: zero quantity and
    ''' prices, valuation unit 1, not a gift, and the header discount. Delivery notes also take the
    ''' header's warehouse, payment, tariff and default line type.
    ''' </summary>
    Public Sub LoadDefaultValues(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal drNew As DataRow, ByVal Cabecera As DataRow)
        Select Case datIntro.Entidad
            Case EnumEntidadArticulo.PedidoVenta
                ' New order lines are due today.
                drNew.Item("FechaEntrega") = Today
                drNew.Item("QPedida") = 0
                drNew.Item("Dto") = Nz(Cabecera("DtoPedido"), 0)
            Case EnumEntidadArticulo.AlbaranVenta
                drNew.Item("QServida") = 0
                drNew.Item("TipoLineaAlbaran") = 0
                ' The header discount is copied into Dto, or 0 when the header has none.
                drNew.Item("Dto") = Nz(Cabecera("DtoAlbaran"), 0)
                drNew.Item("PuntosUtilizados") = 0

                If Cabecera IsNot Nothing Then
                    drNew.Item("IDAlmacen") = Cabecera.Item("IDAlmacen")
                    drNew.Item("IDFormaPago") = Cabecera.Item("IDFormaPago")
                    drNew.Item("IDCondicionPago") = Cabecera.Item("IDCondicionPago")
                    drNew.Item("IDTarifa") = Cabecera.Item("IDTarifa")

                    drNew.Item("IDTipoLinea") = datIntro.TipoLineaPorDefecto
                End If
        End Select
        drNew.Item("Precio") = 0
        drNew.Item("Importe") = 0
        drNew.Item("Dto1") = 0
        drNew.Item("Dto2") = 0
        drNew.Item("Dto3") = 0
        drNew.Item("PVP") = 0
        drNew.Item("ImportePVP") = 0
        ' UdValoracion 1 is the only non-zero price-related default.
        drNew.Item("UdValoracion") = 1
        drNew.Item("Regalo") = False

        drNew.Item("PrecioA") = 0
        drNew.Item("PrecioB") = 0
        drNew.Item("ImporteA") = 0
        drNew.Item("ImporteB") = 0
        drNew.Item("DtoProntoPago") = 0

        ' The management centre is copied only when the header has one; otherwise the row keeps
        ' its column default.
        If Length(Cabecera.Item("IDCentroGestion")) > 0 Then
            drNew.Item("IDCentroGestion") = Cabecera.Item("IDCentroGestion")
        End If
    End Sub
    'Función para añadir una nueva línea al datatable de lineas con un artículo
    Public Sub AddLinea(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)
        ' Adds a new line in the same way as NuevaLineaNoRegaloSinGestionPromociones. When
        ' promotions are on and the computed line has a promotion line with promotion data rows,
        ' it also runs the promotion engine on that line. TratarCantidadPositiva uses it for units
        ' that find no existing line.
        Dim bhLinea As BusinessHelper
        Dim isTicket As Boolean
        Dim CantField As String, FechaField As String, QPField As String
        Dim bdCabecera As New BusinessData(Cabecera)

        Call General.SettingEntidad(datIntro.Entidad, bhLinea, FechaField, CantField, QPField)

        If datIntro.Entidad = EnumEntidadArticulo.PedidoVenta Then
            'el método de ApplyBusinessRule cambia a 0 el Campo Ticket
            bdCabecera.Item("Ticket") = True
            isTicket = True
        End If
        bdCabecera.Item("Fecha") = Cabecera(FechaField)

        Dim drNew As DataRow
        drNew = dtLineas.NewRow()
        'incializamos los campos por defecto.

        drNew.Item(QPField) = Cabecera(QPField)
        If isTicket Then
            drNew.Item("IDTarifa") = Cabecera("IDTarifa")
        End If
        Call LoadDefaultValues(datIntro, drNew, Cabecera)
        Dim bdLinea As BusinessData
        bdLinea = New BusinessData(drNew)

        Dim data As New DataBusinessRulesNewArticuloTPV(datIntro, bdLinea, bdCabecera)
        data = ExpertisApp.ExecuteTask(Of DataBusinessRulesNewArticuloTPV, DataBusinessRulesNewArticuloTPV)(AddressOf Business.TPV.General.BusinessRulesNewArticuloTPV, data)

        'Cargar los datos calculados en el row
        bdLinea = data.Current

        ' The row is only added, and promotions only run, when the computed line passes
        ' validation.
        If ValidarDatosLinea(bdLinea, Cabecera, datIntro.Entidad) Then

            For Each column As DataColumn In dtLineas.Columns
                drNew.Item(column.ColumnName) = bdLinea.Item(column.ColumnName)
            Next

            drNew.Item("IDOrdenLinea") = Nz(dtLineas.Compute("MAX(IDOrdenLinea)", Nothing), 0) + 1

            dtLineas.Rows.Add(drNew)

            'insertamos la promocion que pudiera tener.
            If General.mblnGestionPromociones _
                AndAlso Nz(bdLinea("IDPromocionLinea"), -1) <> -1 _
                    AndAlso bdLinea("DatosPromocion") IsNot Nothing Then

                Dim dtPromociones As DataTable = bdLinea("DatosPromocion")
                ' An empty promotion table skips the engine even when a promotion line ID is
                ' present.
                If dtPromociones.Rows.Count > 0 Then
                    Dim vDataPromocion = New DataGetPromociones(Cabecera, dtLineas, _
                                                           bdLinea("IDArticulo"), bdLinea(CantField), 0, _
                                                           IIf(bdLinea.ContainsKey("IDPromocion"), bdLinea("IDPromocion") & String.Empty, String.Empty), _
                                                           IIf(bdLinea.ContainsKey("IDPromocionLinea"), Nz(bdLinea("IDPromocionLinea"), -1), -1), _
                                                           IIf(bdLinea.ContainsKey("DatosPromocion"), bdLinea("DatosPromocion"), Nothing), _
                                                            datIntro.TipoLineaPorDefecto, datIntro.Entidad)
                    'necesitamos el nuevo row de la promocion.
                    vDataPromocion.RowModificada = drNew

                    Dim vGestionPromocion = New GestionPromociones
                    vGestionPromocion.Promociones(vDataPromocion)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a delivery note line that returns a component of an earlier line. It takes the original
    ''' quantity negated plus the original discount and prices, then is fixed as a zero-amount,
    ''' non-billable gift component with stock Anulada, linked back through
    ''' IDLineaAlbaranDevolucion. An original QServida of 2 gives datIntro.Cantidad -2.
    ''' </summary>
    Public Sub DevolucionArticuloComponente(ByVal TipoLineaPorDefecto As String, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable, ByVal DrLinea As DataRow)
        Dim bdCabecera As New BusinessData(Cabecera)
        ' Only delivery note fields are read here, so the header must be a delivery note.
        bdCabecera.Item("Fecha") = Cabecera!FechaAlbaran

        Dim drNew = dtLineas.NewRow()
        'incializamos los campos por defecto.
        drNew!IDAlbaran = Cabecera!IDAlbaran

        Dim LineaDevol As BusinessData


        Dim datIntro As New DataArticuloIntro(DrLinea.Item("IDArticulo"), DrLinea.Item("QServida") * (-1), EnumEntidadArticulo.AlbaranVenta)
        datIntro.TipoLineaPorDefecto = TipoLineaPorDefecto
        Call LoadDefaultValues(datIntro, drNew, Cabecera)

        LineaDevol = New BusinessData(drNew)

        ' The original line's discount and prices are set before the business task so the return
        ' is computed from them.
        LineaDevol.Item("Dto1") = DrLinea.Item("Dto1")
        LineaDevol.Item("Precio") = DrLinea.Item("Precio")
        LineaDevol.Item("PVP") = DrLinea.Item("PVP")

        Dim data As New DataBusinessRulesNewArticuloTPV(datIntro, LineaDevol, bdCabecera)
        data = ExpertisApp.ExecuteTask(Of DataBusinessRulesNewArticuloTPV, DataBusinessRulesNewArticuloTPV)(AddressOf Business.TPV.General.BusinessRulesNewArticuloTPV, data)

        'Cargar los datos calculados en el row
        LineaDevol = data.Current

        ' These values are set after the business task, so they override whatever it computed.
        LineaDevol.Item("ImportePVP") = 0
        LineaDevol.Item("Importe") = 0
        LineaDevol.Item("Regalo") = True
        LineaDevol.Item("Facturable") = False
        LineaDevol.Item("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.Componente
        LineaDevol.Item("EstadoStock") = enumavlEstadoStock.Anulada
        ' This link is what the IDLineaAlbaranDevolucion filters in the other methods use to leave
        ' return lines out.
        LineaDevol.Item("IDLineaAlbaranDevolucion") = DrLinea.Item("IDLineaAlbaran")

        For Each column As DataColumn In dtLineas.Columns
            'actualizamos la linea que va a añadirse
            drNew.Item(column.ColumnName) = LineaDevol.Item(column.ColumnName)

        Next
        dtLineas.Rows.Add(drNew)

    End Sub
    ''' <summary>
    ''' Adds a return line for a grouping article, but only when the original line is found in
    ''' vFrmMntoAlbaranVentaLinea. The new row starts as a copy of the stored columns, then takes
    ''' the current header's IDs and a negated quantity.
    ''' </summary>
    Public Sub DevolucionArticuloAgrupador(ByVal TipoLineaPorDefecto As String, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable, ByVal DrLinea As DataRow)
        'Añadimos una linea nueva al datatable de lineas
        'Aqui hay que sumarlo porque es una devolucion y es negativo, si ya existe el componente de retorno, vamos sumando las cantidades a incrementar

        Dim dt As DataTable = New DataEngine().Filter("vFrmMntoAlbaranVentaLinea", New FilterItem("IDLineaAlbaran", FilterOperator.Equal, DrLinea("IDLineaAlbaran")))
        ' When the stored line is not found, nothing is added.
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then 'La devolucion ya existe
            Dim bdCabecera As New BusinessData(Cabecera)
            bdCabecera.Item("Fecha") = Cabecera!FechaAlbaran

            Dim drNew = dtLineas.NewRow()
            Dim datIntro As New DataArticuloIntro(DrLinea.Item("IDArticulo"), DrLinea.Item("QServida") * (-1), EnumEntidadArticulo.AlbaranVenta)
            datIntro.TipoLineaPorDefecto = TipoLineaPorDefecto

            ' Only columns present in both the view and the lines table are copied.
            For Each column As DataColumn In dtLineas.Columns

                If dt.Columns.Contains(column.ColumnName) Then
                    drNew.Item(column.ColumnName) = dt.Rows(0).Item(column.ColumnName)
                End If
            Next
            drNew.Item("IDAlbaran") = Cabecera("IDAlbaran")
            drNew.Item("IDAlmacen") = Cabecera("IDAlmacen")
            drNew.Item("IDCentroGestion") = Cabecera("IDCentroGestion")


            ' Clearing IDLineaAlbaran keeps the copy from carrying the original line's ID.
            drNew.Item("IDLineaAlbaran") = DBNull.Value

            ' An original QServida of 3 becomes -3, and QInterna mirrors it.
            drNew.Item("QServida") = DrLinea.Item("QServida") * (-1)
            drNew.Item("QInterna") = drNew.Item("QServida")

            Dim LineaDevol As New BusinessData(drNew)


            LineaDevol.Item("Dto1") = DrLinea.Item("Dto1")
            LineaDevol.Item("Precio") = DrLinea.Item("Precio")
            LineaDevol.Item("PVP") = DrLinea.Item("PVP")
            LineaDevol.Item("EstadoStock") = enumavlEstadoStock.Anulada

            Dim data As New DataBusinessRulesNewArticuloTPV(datIntro, LineaDevol, bdCabecera)
            ' This path uses the return business task, not the new-article task.
            data = ExpertisApp.ExecuteTask(Of DataBusinessRulesNewArticuloTPV, DataBusinessRulesNewArticuloTPV)( _
                                           AddressOf Business.TPV.General.BusinessRulesDevolucionTPV _
                                           , data)

            'Cargar los datos calculados en el row
            LineaDevol = data.Current
            'Devolucion
            LineaDevol.Item("IDLineaAlbaranDevolucion") = DrLinea.Item("IDLineaAlbaran")


            ' The link to the original line is set after the task, so the copy below always
            ' carries it.
            For Each column As DataColumn In dtLineas.Columns
                'actualizamos la linea que va a añadirse
                drNew.Item(column.ColumnName) = LineaDevol.Item(column.ColumnName)

            Next

            dtLineas.Rows.Add(drNew)
        End If
    End Sub
    ''' <summary>
    ''' Borrado de registro.
    ''' </summary>
    ''' <param name="dr">Datarow a eliminar.</param>
    ''' <param name="Cabecera">Cabecera.</param>
    ''' <param name="dtLineas">Líneas a eliminar.</param>
    ''' <param name="IDPromocionLinea">Identificador de la promoción</param>
    ''' <param name="Entidad">Tipo de entidad.</param>
    Public Sub DeleteRecord(ByVal dr As DataRow, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable, ByVal IDPromocionLinea As Integer, ByVal Entidad As Lornezo.Business.TPV.EnumEntidadArticulo)
        ' Runs only when the deleted row is an ordinary line (Regalo false or null) with a
        ' promotion line ID other than -1. Each live gift line of that promotion is then merged
        ' into an ordinary line of its article, turned into an ordinary line, or deleted.
        If Not (Not Nz(dr("Regalo"), False) AndAlso Not IDPromocionLinea = -1) Then Exit Sub
        Dim bhLinea As BusinessHelper
        Dim cantField As String, fechaField As String
        ' Unlike most methods here, this one picks the helper and field names directly from the
        ' Entidad parameter.
        Select Case Entidad
            Case EnumEntidadArticulo.AlbaranVenta
                bhLinea = New Business.Negocio.AlbaranVentaLinea
                fechaField = "FechaAlbaran"
                cantField = "QServida"
            Case EnumEntidadArticulo.PedidoVenta
                bhLinea = New Business.Negocio.PedidoVentaLinea
                fechaField = "FechaPedido"
                cantField = "QPedida"
        End Select
        Dim filter As New Filter
        filter.Add(New BooleanFilterItem("Regalo", True))
        filter.Add(New NumberFilterItem("IDPromocionLinea", IDPromocionLinea))
        If Entidad = EnumEntidadArticulo.AlbaranVenta Then
            ' For delivery notes, the null-test filters on the return and order-line links are
            ' built with the second argument True.
            filter.Add(New IsNullFilterItem("IDLineaAlbaranDevolucion", True))
            filter.Add(New IsNullFilterItem("IDLineaPedido", True))
        End If


        Dim strFilt As String = filter.Compose(New AdoFilterComposer)
        Dim dv As DataView = _
            New DataView(dtLineas, strFilt, Nothing, DataViewRowState.CurrentRows)

        ' For each gift line, looks for an ordinary line of the same article that can take its
        ' units.
        For Each drv As DataRowView In dv
            Dim strId As String = drv.Row("IDArticulo")
            filter = New Filter
            filter.Add(New StringFilterItem("IDArticulo", strId))
            filter.Add(New BooleanFilterItem("Regalo", False))
            If Entidad = EnumEntidadArticulo.AlbaranVenta Then
                filter.Add(New IsNullFilterItem("IDLineaAlbaranDevolucion", True))
                filter.Add(New IsNullFilterItem("IDLineaPedido", True))
            End If

            Dim strFilter As String = filter.Compose(New AdoFilterComposer)
            Dim dvAdd As DataView = _
                New DataView(dtLineas, strFilter, Nothing, DataViewRowState.CurrentRows)

            If dvAdd.Count > 0 Then
                Dim drAdd As DataRow = dvAdd(0).Row
                ' The gift units are added to the ordinary line: a gift of 1 unit and an ordinary
                ' line of 2 units of article B leave 3 on the ordinary line.
                drAdd(cantField) += drv.Row(cantField)
                'solo si es la misma que estamos borrando. Puede darse el caso de que la modifiquemos.
                If strId = dr.Item("IDArticulo") Then
                    ' When the gift's article is the deleted row's article, the gift line is kept
                    ' but turned into an ordinary line with no promotion links, and the business
                    ' rules recompute it at its current quantity.
                    drv.Row.Item("Regalo") = False
                    drv.Row("IDPromocion") = DBNull.Value
                    drv.Row("IDPromocionLinea") = DBNull.Value
                    drv.Row("QPendientePromocion") = 0

                    Dim bd As New BusinessData(Cabecera)
                    bd.Item("Fecha") = Cabecera(fechaField)
                    If Entidad = EnumEntidadArticulo.PedidoVenta Then
                        'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
                        bd.Item("Ticket") = True
                    End If
                    Dim LineaPromocion As BusinessData = New BusinessData(drv.Row)
                    LineaPromocion = bhLinea.ApplyBusinessRule(cantField, drv.Row(cantField), LineaPromocion, bd)


                    ' The rule result overwrites every column of the former gift line.
                    For Each col As DataColumn In dv.Table.Columns
                        drv.Row.Item(col.ColumnName) = LineaPromocion.Item(col.ColumnName)
                    Next

                Else
                    ' A gift line of another article is removed after its units were merged.
                    drv.Row.Delete()
                End If
            Else
                ' With no ordinary line to merge into, a gift line with 0 units is deleted, and
                ' any other becomes an ordinary line recomputed at its own quantity.
                If Nz(drv.Row.Item(cantField), 0) = 0 Then
                    'Primero la han cancelado.
                    drv.Row.Delete()
                Else
                    drv.Row.Item("Regalo") = False
                    drv.Row("IDPromocion") = DBNull.Value
                    drv.Row("IDPromocionLinea") = DBNull.Value
                    drv.Row("QPendientePromocion") = 0
                    Dim bd As New BusinessData(Cabecera)
                    bd.Item("Fecha") = Cabecera(fechaField)
                    If Entidad = EnumEntidadArticulo.PedidoVenta Then
                        'el metodo de ApplyBusinessRule cambia a 0 el Campo Ticket
                        bd.Item("Ticket") = True
                    End If
                    Dim LineaPromocion As BusinessData = New BusinessData(drv.Row)
                    LineaPromocion = bhLinea.ApplyBusinessRule(cantField, drv.Row.Item(cantField), LineaPromocion, bd)


                    For Each col As DataColumn In dv.Table.Columns
                        drv.Row.Item(col.ColumnName) = LineaPromocion.Item(col.ColumnName)
                    Next


                End If
            End If
        Next
    End Sub

End Class
