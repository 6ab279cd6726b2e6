' Builds a wine traceability tree by turning a list of wine rows and a list of detail rows into
' TreeView nodes, each with its text, image index, background colour and tag.
' PintarNodosArbolTrazabilidad walks the wine rows in order and adds each one under the node
' collection of its parent ID. It then hangs that wine's movements beneath it, newest first, and
' under some movements it adds the input rows linked by operation number.
' SettingAparienciaNodoVinoDetalle, BackColorNodo and CrearTagNodoDetalle supply the per-node
' appearance and tag. Option Compare Text makes string equality here, including the query filters,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega

Partial Public Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

#Region " Miembros de la clase "


#End Region

#Region " Funciones Nueva Info "
    ''' <summary>
    ''' Picks the image index and display text from TipoNodo. Types 0 to 2 start with the time and
    ''' operation, type 3 with the time and document, and types 4, 5 and 7 to 16 with the short
    ''' date, a document prefix and the quantity. A TipoNodo outside these cases returns the object
    ''' unchanged from construction, with no text or image assigned here.
    ''' </summary>
    Protected Overridable Function SettingAparienciaNodoVinoDetalle(ByVal vinoExplDetalle As VinoExplosionArbolDetalle) As DataAparienciaNodo

        Dim DescNodo As String
        Dim IDNodo As String
        Dim Texto As String
        Dim Lote As String
        Dim FecNodo As String
        Dim NDoc As String
        Dim Op As String
        Dim Hora As String

        Dim MyReturn As New DataAparienciaNodo

        ' Hour and minute are joined without zero padding, so 14:07 shows as "14:7" and 9:00 as
        ' "9:0".
        Hora = CStr(CDate(vinoExplDetalle.Fecha).Hour) & ":" & CStr(CDate(vinoExplDetalle.Fecha).Minute)
        FecNodo = CStr(CDate(vinoExplDetalle.Fecha).ToShortDateString)
        Op = " - Op: " & vinoExplDetalle.NOperacion & String.Empty
        ' A null quantity is shown as 0, followed by the internal unit.
        Texto = " - Cantidad: " & Format(Nz(vinoExplDetalle.Cantidad, 0), Formato_Numerico) & " " & vinoExplDetalle.IDUdInterna
        IDNodo = UCase(vinoExplDetalle.IDNodo & String.Empty)
        DescNodo = UCase(vinoExplDetalle.DescNodo & String.Empty)
        NDoc = vinoExplDetalle.NDocumento & String.Empty
        Lote = vinoExplDetalle.Lote & String.Empty

        Select Case vinoExplDetalle.TipoNodo
            Case 0
                MyReturn.IndexImagen = 6
                MyReturn.Texto = Hora & Op & " - " & DescNodo & Texto
                ' A positive Merma is shown as a loss. A negative one is shown as a gain
                ' ("Creces") with its sign flipped, so -12 prints as 12. Zero or null adds
                ' nothing.
                If Nz(vinoExplDetalle.Merma, 0) > 0 Then
                    MyReturn.Texto &= " - Merma: " & Format(Nz(vinoExplDetalle.Merma, 0), Formato_Numerico) & " " & vinoExplDetalle.IDUdInterna & String.Empty
                End If
                If Nz(vinoExplDetalle.Merma, 0) < 0 Then
                    MyReturn.Texto &= " - Creces: " & Format(Nz(vinoExplDetalle.Merma, 0) * -1, Formato_Numerico) & " " & vinoExplDetalle.IDUdInterna & String.Empty
                End If

            Case 1
                MyReturn.IndexImagen = 5
                MyReturn.Texto = Hora & Op & " - " & DescNodo & Texto

            Case 2
                MyReturn.IndexImagen = 7
                MyReturn.Texto = Hora & Op & " - " & DescNodo & Texto

            Case 3
                MyReturn.IndexImagen = 9
                MyReturn.Texto = Hora & " - An: " & NDoc & " - " & DescNodo

            Case 4
                MyReturn.IndexImagen = 8
                MyReturn.Texto = FecNodo & " - En: " & NDoc & " - " & DescNodo & Texto

            Case 5
                MyReturn.IndexImagen = 10
                MyReturn.Texto = FecNodo & " - En: " & NDoc & " - " & DescNodo & Texto

            Case 7
                MyReturn.IndexImagen = 11
                MyReturn.Texto = FecNodo & " - AV: " & NDoc & " - " & DescNodo & Texto

            Case 8
                MyReturn.IndexImagen = 12
                MyReturn.Texto = FecNodo & " - Mov: " & NDoc & " - " & DescNodo & Texto

            Case 9
                MyReturn.IndexImagen = 13
                MyReturn.Texto = FecNodo & " - Mov: " & NDoc & " - " & DescNodo & Texto

            Case 10
                MyReturn.IndexImagen = 14
                MyReturn.Texto = FecNodo & " - Mov: " & NDoc & " - " & DescNodo & Texto

            Case 11
                MyReturn.IndexImagen = 15
                MyReturn.Texto = FecNodo & " - OF: " & NDoc & " - " & DescNodo & Texto

            Case 12
                MyReturn.IndexImagen = 16
                MyReturn.Texto = FecNodo & " - OF: " & NDoc & " - " & DescNodo & Texto


            Case 13
                MyReturn.IndexImagen = 17
                MyReturn.Texto = FecNodo & " - Mov: " & NDoc & " - " & DescNodo & Texto

            Case 14
                MyReturn.IndexImagen = 18
                MyReturn.Texto = FecNodo & " - Mov: " & NDoc & " - " & DescNodo & Texto

            Case 15
                MyReturn.IndexImagen = 19
                MyReturn.Texto = FecNodo & " - Mov: " & NDoc & " - " & DescNodo & Texto

            Case 16
                MyReturn.IndexImagen = 20
                MyReturn.Texto = FecNodo & " - Mov: " & NDoc & " - " & DescNodo & Texto

            ' Although this case comes last, Select Case matches by value, so its position does
            ' not matter. This node shows the identifier and description joined by cS, then the
            ' lot only when one exists, then the quantity text.
            Case 6
                MyReturn.IndexImagen = 4
                MyReturn.Texto = IDNodo & cS & DescNodo
                If Length(Lote) > 0 Then
                    MyReturn.Texto += " - Lote: " & Lote
                End If
                MyReturn.Texto += cS & Texto

        End Select

        Return MyReturn
    End Function

    ''' <summary>
    ''' Each enabled option overwrites the colour set by the one before it. When several are on,
    ''' initial cost beats warehouse-stay cost, which beats production cost. If no option is
    ''' enabled, the result is the default Color.Empty.
    ''' </summary>
    Protected Overridable Function BackColorNodo(ByVal vinoExpl As VinoExplosionArbol) As Color
        Dim MyReturn As Color
        If MyOptions.VerCosteElaboracion Then
            If vinoExpl.TieneCosteElaboracion Then
                MyReturn = Color.Yellow
            Else
                MyReturn = Color.White
            End If
        End If
        If MyOptions.VerCosteEstanciaNave Then
            If vinoExpl.TieneCosteEstanciaNave Then
                MyReturn = Color.Silver
            Else
                MyReturn = Color.White
            End If
        End If
        If MyOptions.VerCosteInicial Then
            If vinoExpl.TieneCosteInicial Then
                MyReturn = Color.Cyan
            Else
                MyReturn = Color.White
            End If
        End If

        Return MyReturn
    End Function

    ''' <summary>
    ''' The tag always carries the wine, the operation number, the internal document id (null
    ''' becomes an empty string) and the document Guid (null becomes Guid.Empty). Article and lot
    ''' are assigned only when they are non-empty.
    ''' </summary>
    Protected Overridable Function CrearTagNodoDetalle(ByVal vinoExplDetalle As VinoExplosionArbolDetalle, Optional ByVal IDArticulo As String = "", Optional ByVal Lote As String = "") As TagNodo
        Dim MyReturn As New TagNodo(vinoExplDetalle.IDVino, vinoExplDetalle.NOperacion, vinoExplDetalle.IDDocumentoInt & String.Empty, CType(Nz(vinoExplDetalle.IDDocumentoGuid, Guid.Empty), Guid))
        If Length(IDArticulo) > 0 Then
            MyReturn.IDArticulo = IDArticulo
        End If
        If Length(Lote) > 0 Then
            MyReturn.Lote = Lote
        End If

        Return MyReturn
    End Function

    ''' <summary>
    ''' ExplosionArbol must list each parent before its children, and its last row must carry the
    ''' largest ID, because the lookup array is sized from that ID. When nodo is given, the first
    ''' row is not drawn; that existing node receives its children instead.
    ''' </summary>
    Protected Overridable Sub PintarNodosArbolTrazabilidad(ByVal ExplosionArbol As List(Of Business.Bodega.VinoExplosionArbol), ByVal ExplosionArbolDetalle As List(Of Business.Bodega.VinoExplosionArbolDetalle), Optional ByVal nodo As TreeNode = Nothing)
        If Not ExplosionArbol Is Nothing AndAlso ExplosionArbol.Count > 0 Then
            Dim IDPadre As Integer = 0
            If Not ExplosionArbol Is Nothing AndAlso ExplosionArbol.Count > 0 Then
                IDPadre = ExplosionArbol(ExplosionArbol.Count - 1).ID
            End If
            ' The array has IDPadre+1 slots. With a last ID of 5 there are slots 0 to 5, so every
            ' ID and IDPdr must fall in that range.
            Dim MisNodos(IDPadre) As TreeNodeCollection

            ' Slot 0 is the tree's root collection, so rows whose IDPdr is 0 become top-level
            ' nodes.
            MisNodos(0) = tvwExplosionTraza.Nodes

            For Each ExplArb As Business.Bodega.VinoExplosionArbol In ExplosionArbol
                Dim nodoActual As TreeNode

                If nodo Is Nothing Then
                    Dim AparienciaNodo As DataAparienciaNodo = SettingAparienciaNodoVino(ExplArb)
                    Dim BackColor As Color = BackColorNodo(ExplArb)
                    Dim TextoNodo As String = GetTextoNodo(ExplArb, AparienciaNodo.Texto)

                    ' The parent's slot must already be filled, which holds only if the parent row
                    ' came earlier in the list.
                    nodoActual = MisNodos(ExplArb.IDPdr).Add(TextoNodo)
                    ' Each new node's child collection is stored under its own ID so that later
                    ' rows can attach to it.
                    MisNodos(ExplArb.ID) = nodoActual.Nodes

                    nodoActual.ImageIndex = AparienciaNodo.IndexImagen
                    nodoActual.SelectedImageIndex = AparienciaNodo.IndexImagen
                    nodoActual.Tag = CrearTagNodo(ExplArb)
                    nodoActual.BackColor = BackColor

                    nodoActual.Expand()
                Else
                    ' Only the first row is mapped onto the supplied node. Clearing nodo makes
                    ' every later row create its own node.
                    nodoActual = nodo
                    MisNodos(ExplArb.ID) = nodoActual.Nodes
                    nodo = Nothing
                End If

                If Not ExplosionArbolDetalle Is Nothing AndAlso ExplosionArbolDetalle.Count > 0 Then
                    ' Movements belong to this row when wine, destination article and destination
                    ' lot all match. They are ordered by date descending, then by unit and
                    ' operation descending, so the newest appear first.
                    Dim VinoExplDetalleOrdenado As List(Of Business.Bodega.VinoExplosionArbolDetalle) = (From tot In ExplosionArbolDetalle _
                    Where tot.IDVino = ExplArb.IDVino And tot.IDArticuloDestino = ExplArb.IDArticulo And tot.LoteDestino = ExplArb.Lote _
                    Order By tot.Fecha Descending, tot.IDUdInterna Descending, tot.IDOperacion Descending).ToList

                    If Not VinoExplDetalleOrdenado Is Nothing AndAlso VinoExplDetalleOrdenado.Count > 0 Then

                        For Each ExplDetalle As VinoExplosionArbolDetalle In VinoExplDetalleOrdenado

                            Dim Texto As String = String.Empty
                            Dim Desc As String = String.Empty

                            ' Detail rows of type 6 are never added as movement nodes here.
                            If ExplDetalle.TipoNodo <> 6 Then
                                Dim AparienciaNodo As DataAparienciaNodo = SettingAparienciaNodoVinoDetalle(ExplDetalle)

                                Dim MovNodo As TreeNode = nodoActual.Nodes.Add(AparienciaNodo.Texto)
                                MovNodo.ImageIndex = AparienciaNodo.IndexImagen
                                MovNodo.SelectedImageIndex = AparienciaNodo.IndexImagen

                                MovNodo.Tag = CrearTagNodoDetalle(ExplDetalle) 'nos hace falta el IdVino,idoperacion y el iddocumento

                                'Solo a los Destinos sacaremos los nodos de consumo 21-4-2010
                                If ExplDetalle.TipoNodo <> 1 AndAlso ExplDetalle.TipoNodo <> 2 OrElse ExplDetalle.TipoNodo = 6 Then
                                    If Length(ExplDetalle.NOperacion) > 0 Then
                                        ' Inputs are looked up across the whole detail list, not
                                        ' only this wine's rows, by matching NArticuloOrigen
                                        ' against this movement's operation number.
                                        Dim ExplArbDetalleOrdenado As List(Of Business.Bodega.VinoExplosionArbolDetalle) = (From tot In ExplosionArbolDetalle _
                                        Where tot.NArticuloOrigen = ExplDetalle.NOperacion Select tot).ToList

                                        If Not ExplArbDetalleOrdenado Is Nothing AndAlso ExplArbDetalleOrdenado.Count > 0 Then
                                            For Each ItemInsumo As Business.Bodega.VinoExplosionArbolDetalle In ExplArbDetalleOrdenado
                                                Dim AparienciaNodoDetalle As DataAparienciaNodo = SettingAparienciaNodoVinoDetalle(ItemInsumo)
                                                Dim MovNodoDetalle As TreeNode = MovNodo.Nodes.Add(AparienciaNodoDetalle.Texto)
                                                MovNodoDetalle.ImageIndex = AparienciaNodoDetalle.IndexImagen
                                                MovNodoDetalle.SelectedImageIndex = AparienciaNodoDetalle.IndexImagen

                                                ' Unlike movement tags, input tags also carry the
                                                ' input's article (IDNodo) and lot. Empty values
                                                ' leave those tag fields unset.
                                                MovNodoDetalle.Tag = CrearTagNodoDetalle(ItemInsumo, ItemInsumo.IDNodo & String.Empty, ItemInsumo.Lote & String.Empty) 'nos hace falta el IdVino,idoperacion y el iddocumento
                                            Next
                                        End If
                                    End If
                                End If

                            End If

                        Next

                    End If

                End If

            Next

        End If

    End Sub

#End Region

End Class
