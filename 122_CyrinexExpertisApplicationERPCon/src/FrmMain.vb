' Records a physical stock count for one article. The user identifies the article by barcode,
' article code or main supplier reference. The form then fills in the description, the main
' supplier, the default warehouse and its physical stock. The user can change the warehouse and
' enters a lot (when the article is managed by lots) and the counted units. Accept checks the
' data, builds a batch of StockData, runs the mass inventory task on it, shows the per-entry
' results and clears the form. MBlnGestLotes is set by the article search and is read by the
' button-visibility check, by validation and by the save. A warehouse can only be searched once an
' article code is present.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class FrmMain

#Region " Declarations "

    ''' <summary>
    ''' A single message dialog reused by every prompt, so each use sets the button mode, title and
    ''' message again before ShowDialog.
    ''' </summary>
    Protected MyMessage As New frmMessage
    ''' <summary>
    ''' True when the current article's GestionStockPorLotes is set. SearchArticulo sets it, and
    ''' ClearForm and a failed article lookup reset it. It decides whether a lot is demanded and
    ''' which branch SaveData builds.
    ''' </summary>
    Protected MBlnGestLotes As Boolean

#End Region

#Region " Methods "

    ''' <summary>
    ''' Walks the control tree recursively. Frames get the font and are descended into.
    ''' SplitContainers are not styled themselves, but both panels are visited. The listed field
    ''' types get the font. A control of any other type is left as is and its children are not
    ''' visited.
    ''' </summary>
    Private Sub ProcesarEstilos(ByRef DataCont As Control)
        Dim D As Control
        ' Static, so one Font object is created on the first call and shared by every later call
        ' and every activation.
        Static DF As New Font("Verdana", 18, FontStyle.Bold)

        For Each D In DataCont.Controls
            If TypeOf D Is Expertis.Engine.UI.Frame OrElse TypeOf D Is SplitContainer Then
                If TypeOf D Is Expertis.Engine.UI.Frame Then
                    CType(D, Expertis.Engine.UI.Frame).Font = DF
                    Me.ProcesarEstilos(D)
                ElseIf TypeOf D Is SplitContainer Then
                    ' A SplitContainer's child controls live in its two panels, not directly in
                    ' its Controls, so each panel is walked separately.
                    Me.ProcesarEstilos(CType(D, SplitContainer).Panel1)
                    Me.ProcesarEstilos(CType(D, SplitContainer).Panel2)
                End If
            Else
                If TypeOf D Is Expertis.Engine.UI.TextBox Then
                    CType(D, Expertis.Engine.UI.TextBox).Font = DF
                ElseIf TypeOf D Is Expertis.Engine.UI.Label Then
                    CType(D, Expertis.Engine.UI.Label).Font = DF
                ElseIf TypeOf D Is Expertis.Engine.UI.UnderLineLabel Then
                    CType(D, Expertis.Engine.UI.UnderLineLabel).Font = DF
                ElseIf TypeOf D Is Expertis.Engine.UI.Button Then
                    CType(D, Expertis.Engine.UI.Button).Font = DF
                ElseIf TypeOf D Is Expertis.Engine.UI.NumericTextBox Then
                    CType(D, Expertis.Engine.UI.NumericTextBox).Font = DF
                End If
            End If
        Next
    End Sub

    Private Sub LoadForm()
        ' Called once from Load, so the cursor starts in the barcode field, the first key
        ' SearchArticulo looks at.
        Me.TxtCodigoBarras.Focus()

        Me.NtbUnidadesContadas.Text = String.Empty
        ' Both Text and Value are cleared, because CheckData tests the text length and the value
        ' separately.
        Me.NtbUnidadesContadas.Value = Nothing

        ' Panels are looked up by key, so the status bar must define panels named Host, BDDatos
        ' and Usuario.
        Me.UIStatusMain.Panels.Item("Host").Text = "Host: " & ExpertisApp.HostName
        Me.UIStatusMain.Panels.Item("BDDatos").Text = "Datos: " & ExpertisApp.Token.DataBase.DataBaseName & " / " & ExpertisApp.Token.DataBase.DataBaseDescription
        Me.UIStatusMain.Panels.Item("Usuario").Text = "Usuario: " & ExpertisApp.Token.UserName
    End Sub

    ''' <summary>
    ''' Chooses the lookup by priority: barcode first, then article code, and the supplier reference
    ''' only when both are empty. With barcode and article code both filled, the barcode wins.
    ''' Whatever branch runs, the default warehouse is then reloaded, and the lot, units and
    ''' Accept/Cancel buttons are reset.
    ''' </summary>
    Private Sub SearchArticulo()
        If Length(Me.TxtCodigoBarras.Text) > 0 OrElse Length(Me.TxtArticulo.Text) > 0 Then
            Dim dtRes As New DataTable

            If Length(Me.TxtCodigoBarras.Text) > 0 Then
                ' Exact match on CodigoBarras; if several articles share the barcode, the first
                ' returned row is taken.
                dtRes = New Articulo().Filter(New FilterItem("CodigoBarras", FilterOperator.Equal, Me.TxtCodigoBarras.Text), _
                                              Nothing, Nothing)

            ElseIf Length(Me.TxtArticulo.Text) > 0 Then
                dtRes = New Articulo().SelOnPrimaryKey(Me.TxtArticulo.Text)
            End If

            If Not dtRes Is Nothing AndAlso dtRes.Rows.Count > 0 Then

                Me.ULblDescArticulo.Text = dtRes.Rows(0).Item("DescArticulo")
                Me.TxtArticulo.Text = dtRes.Rows(0).Item("IDArticulo")
                ' The barcode column may be null, so Nz turns it into an empty field instead of
                ' failing the assignment.
                Me.TxtCodigoBarras.Text = Nz(dtRes.Rows(0).Item("CodigoBarras"), String.Empty)
                ' Kept for later: it decides whether CheckLoteUnidades and CheckData demand a lot
                ' and how SaveData builds the stock lines.
                Me.MBlnGestLotes = dtRes.Rows(0).Item("GestionStockPorLotes")

                ' Obtenemos los proveedores del artículo
                Dim ArtProvFilt As New Filter
                ArtProvFilt.Add("IDArticulo", FilterOperator.Equal, Me.TxtArticulo.Text)
                ' Only the supplier marked Principal is wanted; if several match, the first row is
                ' used.
                ArtProvFilt.Add("Principal", FilterOperator.Equal, 1)
                Dim dtArtProv As DataTable = New ArticuloProveedor().Filter(ArtProvFilt, Nothing, Nothing)
                ' Cleared before the lookup so a previous article's supplier does not remain when
                ' the new article has no main supplier.
                Me.TxtRefProveedor.Text = String.Empty
                Me.ULblIDProveedorPrincipal.Text = String.Empty
                Me.ULblDescProveedorPrincipal.Text = String.Empty
                If Not dtArtProv Is Nothing AndAlso dtArtProv.Rows.Count > 0 Then
                    Me.TxtRefProveedor.Text = Nz(dtArtProv.Rows(0).Item("RefProveedor"), String.Empty)
                    Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(dtArtProv.Rows(0).Item("IDProveedor"))

                    If Not dtProv Is Nothing AndAlso dtProv.Rows.Count > 0 Then
                        Me.ULblIDProveedorPrincipal.Text = dtProv.Rows(0).Item("IDProveedor")
                        Me.ULblDescProveedorPrincipal.Text = dtProv.Rows(0).Item("DescProveedor")
                    End If
                End If

            Else
                ' No article found: the user is told, and every article-derived field and the lot
                ' flag are reset. The barcode text the user typed stays in place.
                Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoCerrar
                Me.MyMessage.Title = "Error Búsqueda Artículo"
                Me.MyMessage.Message = "No se ha encontrado el Artículo."
                Me.MyMessage.ShowDialog()

                ' With the article code emptied, the warehouse step further down also clears
                ' warehouse and stock.
                Me.TxtArticulo.Text = String.Empty
                Me.ULblDescArticulo.Text = String.Empty
                Me.TxtRefProveedor.Text = String.Empty
                Me.ULblIDProveedorPrincipal.Text = String.Empty
                Me.ULblDescProveedorPrincipal.Text = String.Empty
                Me.MBlnGestLotes = False
            End If
        ElseIf Length(Me.TxtRefProveedor.Text) > 0 Then
            ' Reverse lookup from the supplier's reference to the article, restricted to
            ' main-supplier rows. If nothing matches, this branch shows no message and changes no
            ' field.
            Dim dtArtProv As DataTable

            ' Obtenemos los artículos del proveedor
            Dim ArtProvFilt As New Filter
            ArtProvFilt.Add("RefProveedor", FilterOperator.Equal, Me.TxtRefProveedor.Text)
            ArtProvFilt.Add("Principal", FilterOperator.Equal, 1)
            dtArtProv = New ArticuloProveedor().Filter(ArtProvFilt, Nothing, Nothing)

            If Not dtArtProv Is Nothing AndAlso dtArtProv.Rows.Count > 0 Then
                ' The article code comes from the supplier row, and the article's own data is then
                ' read by that code.
                Me.TxtArticulo.Text = dtArtProv.Rows(0).Item("IDArticulo")

                Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(Me.TxtArticulo.Text)

                If Not dtArt Is Nothing AndAlso dtArt.Rows.Count > 0 Then
                    ' Here the barcode is assigned without Nz, unlike the barcode branch above.
                    Me.TxtCodigoBarras.Text = dtArt.Rows(0).Item("CodigoBarras")
                    Me.ULblDescArticulo.Text = dtArt.Rows(0).Item("DescArticulo")
                    Me.MBlnGestLotes = dtArt.Rows(0).Item("GestionStockPorLotes")
                End If

                ' Proveedor principal
                Me.ULblIDProveedorPrincipal.Text = dtArtProv.Rows(0).Item("IDProveedor")
                Dim dtProv As DataTable = New Proveedor().SelOnPrimaryKey(dtArtProv.Rows(0).Item("IDProveedor"))

                If Not dtProv Is Nothing AndAlso dtProv.Rows.Count > 0 Then
                    Me.ULblDescProveedorPrincipal.Text = dtProv.Rows(0).Item("DescProveedor")
                End If
            End If

        End If

        ' Runs after every branch. Whenever an article code is present, its warehouse marked
        ' Predeterminado is proposed along with that warehouse's stock.
        If Length(Me.TxtArticulo.Text) > 0 Then
            Dim ArtAlm As New Filter
            ArtAlm.Add("IDArticulo", FilterOperator.Equal, Me.TxtArticulo.Text)
            ArtAlm.Add("Predeterminado", FilterOperator.Equal, 1)
            Dim dtArtAlm As DataTable = New ArticuloAlmacen().Filter(ArtAlm, Nothing, Nothing)

            If Not dtArtAlm Is Nothing AndAlso dtArtAlm.Rows.Count > 0 Then
                Me.TxtAlmacen.Text = dtArtAlm.Rows(0).Item("IDAlmacen")
                ' Null stock shows as 0, and the value is rounded to two decimals, e.g. 7.456
                ' becomes 7.46.
                Me.ULblStockFisico.Text = Math.Round(Nz(dtArtAlm.Rows(0).Item("StockFisico"), 0), 2)
            Else
                Me.TxtAlmacen.Text = String.Empty
                Me.ULblStockFisico.Text = String.Empty
            End If
        Else
            Me.TxtAlmacen.Text = String.Empty
            Me.ULblStockFisico.Text = String.Empty
        End If

        ' A new article lookup always discards any lot and count already typed. The buttons come
        ' back only through CheckLoteUnidades when the lot or units field is validated.
        Me.TxtLote.Text = String.Empty
        Me.NtbUnidadesContadas.Text = String.Empty
        Me.NtbUnidadesContadas.Value = Nothing

        Me.BtnAceptar.Visible = False
        Me.BtnCancelar.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the generic search dialog over active articles (Activo = 1). The typed text is matched
    ''' against code, description and barcode. On OK, the first row of the result becomes the
    ''' article.
    ''' </summary>
    Private Sub BuscadorArticulo()
        Dim VfrmBuscador As New frmBuscador

        VfrmBuscador.EntityName = "Articulo"
        VfrmBuscador.ViewName = "AdvArticulo"

        'Información sobre las columnas que mostrará el grid
        Dim VlstGridCols As New List(Of DataGrdColInfo)
        VlstGridCols.Add(New DataGrdColInfo("IDArticulo", "Cod. Artículo", 150, True))
        VlstGridCols.Add(New DataGrdColInfo("DescArticulo", "Desc. Artículo", 300, True))
        VfrmBuscador.GridCols = VlstGridCols

        'Indicamos en que columnas (podemos indicar más de una) se buscará la cadena 
        'introducida por usuario	
        Dim VlstFindCols As New List(Of String)
        VlstFindCols.Add("IDArticulo")
        VlstFindCols.Add("DescArticulo")
        VlstFindCols.Add("CodigoBarras")
        VfrmBuscador.FindCols = VlstFindCols

        'Indicamos que columna se informara en el componente como referencia
        VfrmBuscador.CampoReferencia = "IDArticulo"

        Dim Vfilt As New Filter
        Vfilt.Add("Activo", FilterOperator.Equal, 1)
        VfrmBuscador.FilterResult = Vfilt

        If VfrmBuscador.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim VdttResultados As DataTable = VfrmBuscador.Resultado

            ' The barcode must be emptied so SearchArticulo, which gives the barcode priority,
            ' looks up the chosen article code instead.
            Me.TxtCodigoBarras.Text = String.Empty
            Me.TxtArticulo.Text = VdttResultados.Rows(0).Item("IDArticulo")

            Me.TxtAlmacen.Focus()

            ' SearchArticulo fills the rest of the article data and proposes the default
            ' warehouse.
            Me.SearchArticulo()
        End If
    End Sub

    ''' <summary>
    ''' Same search dialog over article-warehouse records, filtered by the current article, so only
    ''' warehouses that hold that article are listed, with their physical stock.
    ''' </summary>
    Private Sub BuscadorAlmacen()
        Dim VfrmBuscador As New frmBuscador

        VfrmBuscador.EntityName = "ArticuloAlmacen"
        VfrmBuscador.ViewName = "AdvArticuloAlmacen"

        'Información sobre las columnas que mostrará el grid
        Dim VlstGridCols As New List(Of DataGrdColInfo)
        VlstGridCols.Add(New DataGrdColInfo("IDAlmacen", "Cod. Almacén", 150, True))
        VlstGridCols.Add(New DataGrdColInfo("DescAlmacen", "Desc. Almacén", 300, True))
        VlstGridCols.Add(New DataGrdColInfo("StockFisico", "Stock Físico", 100, True))
        VfrmBuscador.GridCols = VlstGridCols

        'Indicamos en que columnas (podemos indicar más de una) se buscará la cadena 
        'introducida por usuario	
        Dim VlstFindCols As New List(Of String)
        VlstFindCols.Add("IDAlmacen")
        VlstFindCols.Add("DescAlmacen")
        VfrmBuscador.FindCols = VlstFindCols

        'Indicamos que columna se informara en el componente como referencia
        VfrmBuscador.CampoReferencia = "IDAlmacen"

        Dim Vfilt As New Filter
        Vfilt.Add("IDArticulo", FilterOperator.Equal, Me.TxtArticulo.Text)
        VfrmBuscador.FilterResult = Vfilt

        If VfrmBuscador.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim VdttResultados As DataTable = VfrmBuscador.Resultado

            Me.TxtAlmacen.Text = VdttResultados.Rows(0).Item("IDAlmacen")

            Me.TxtLote.Focus()

            ' Re-reads the stock of the chosen warehouse through the same path as typing it in.
            Me.SearchAlmacen()
        End If
    End Sub


    ''' <summary>
    ''' Does nothing when the warehouse field is empty. It requires an article code, because the
    ''' stock is read from the article-warehouse pair. On failure it tells the user and clears the
    ''' warehouse.
    ''' </summary>
    Private Sub SearchAlmacen()
        If Length(Me.TxtAlmacen.Text) > 0 Then
            If Length(Me.TxtArticulo.Text) > 0 Then
                Dim dtAlm As DataTable

                Dim AlmFilt As New Filter
                AlmFilt.Add("IDArticulo", FilterOperator.Equal, Me.TxtArticulo.Text)
                AlmFilt.Add("IDAlmacen", FilterOperator.Equal, Me.TxtAlmacen.Text)
                ' Filters on both keys, so a warehouse that exists but does not hold this article
                ' counts as not found.
                dtAlm = New ArticuloAlmacen().Filter(AlmFilt, Nothing, Nothing)

                If Not dtAlm Is Nothing AndAlso dtAlm.Rows.Count > 0 Then
                    Me.ULblStockFisico.Text = Math.Round(Nz(dtAlm.Rows(0).Item("StockFisico"), 0), 2)
                Else
                    Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoCerrar
                    Me.MyMessage.Title = "Error Artículo - Almacén"
                    Me.MyMessage.Message = "No se ha encontrado el Almacén: " & Me.TxtAlmacen.Text & " en el Artículo: " & Me.TxtArticulo.Text
                    Me.MyMessage.ShowDialog()

                    Me.TxtAlmacen.Text = String.Empty
                    ' This failure path shows 0 as the stock, whereas the other clearing paths
                    ' leave the label empty.
                    Me.ULblStockFisico.Text = 0

                    Me.TxtLote.Text = String.Empty

                    ' The buttons are hidden so an invalid warehouse cannot be accepted with F9 or
                    ' F10.
                    Me.BtnAceptar.Visible = False
                    Me.BtnCancelar.Visible = False
                End If
            Else
                Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoCerrar
                Me.MyMessage.Title = "Error Búsqueda Almacén"
                Me.MyMessage.Message = "No se ha introducido Artículo para su búsqueda de almacén."
                Me.MyMessage.ShowDialog()

                Me.TxtAlmacen.Text = String.Empty

                ' Focus goes back to the article field because an article is needed before any
                ' warehouse search.
                Me.TxtArticulo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every field, hides both buttons, returns focus to the barcode field and clears the
    ''' lot flag. Runs after every save and after a confirmed cancel.
    ''' </summary>
    Private Sub ClearForm()
        Me.TxtCodigoBarras.Text = String.Empty
        Me.TxtRefProveedor.Text = String.Empty
        Me.TxtArticulo.Text = String.Empty
        Me.ULblDescArticulo.Text = String.Empty
        Me.ULblIDProveedorPrincipal.Text = String.Empty
        Me.ULblDescProveedorPrincipal.Text = String.Empty
        Me.TxtAlmacen.Text = String.Empty
        Me.TxtLote.Text = String.Empty
        Me.NtbUnidadesContadas.Text = String.Empty
        Me.NtbUnidadesContadas.Value = Nothing
        Me.ULblStockFisico.Text = String.Empty

        Me.BtnAceptar.Visible = False
        Me.BtnCancelar.Visible = False

        Me.TxtCodigoBarras.Focus()

        Me.MBlnGestLotes = False
    End Sub

    ''' <summary>
    ''' Decides whether Accept/Cancel are shown. For lot-managed articles, a lot must be typed;
    ''' otherwise the buttons are always shown. Units are not checked here; CheckData does that on
    ''' Accept.
    ''' </summary>
    Private Sub CheckLoteUnidades()
        If Me.MBlnGestLotes Then
            If Length(Me.TxtLote.Text) > 0 Then
                Me.BtnAceptar.Visible = True
                Me.BtnCancelar.Visible = True
            Else
                Me.BtnAceptar.Visible = False
                Me.BtnCancelar.Visible = False
            End If
        Else
            Me.BtnAceptar.Visible = True
            Me.BtnCancelar.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Checks article, warehouse, lot (only when lot-managed) and units in that order. The first
    ''' missing item shows its message and returns False, so at most one message appears per
    ''' attempt.
    ''' </summary>
    Private Function CheckData() As Boolean
        If Length(Me.TxtArticulo.Text) = 0 Then
            Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoCerrar
            Me.MyMessage.Title = "Error Grabar Datos"
            Me.MyMessage.Message = "No se ha introducido Artículo"
            Me.MyMessage.ShowDialog()

            Return False
        Else
            If Length(Me.TxtAlmacen.Text) = 0 Then
                Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoCerrar
                Me.MyMessage.Title = "Error Grabar Datos"
                Me.MyMessage.Message = "No se ha introducido Almacén"
                Me.MyMessage.ShowDialog()

                Return False
            Else
                If Me.MBlnGestLotes AndAlso Length(Me.TxtLote.Text) = 0 Then
                    Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoCerrar
                    Me.MyMessage.Title = "Error Grabar Datos"
                    Me.MyMessage.Message = "No se ha introducido Lote"
                    Me.MyMessage.ShowDialog()

                    Return False
                Else
                    ' Rejects an empty field or a value of exactly zero; a negative count is not
                    ' rejected here.
                    If Length(Me.NtbUnidadesContadas.Text) = 0 OrElse Me.NtbUnidadesContadas.Value = 0 Then
                        Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoCerrar
                        Me.MyMessage.Title = "Error Grabar Datos"
                        Me.MyMessage.Message = "No se ha introducido Unidades"
                        Me.MyMessage.ShowDialog()

                        Return False
                    Else
                        Return True
                    End If
                End If
            End If
        End If
    End Function

    Private Sub SaveData()
        ' Starts as an empty array, and each entry is appended by growing it by one with ReDim
        ' Preserve.
        Dim StkData(-1) As StockData
        Dim StkDta As DataTratarStocks
        Dim StkUpdtDta() As StockUpdateData
        Dim FrmDetalle As DetalleActualizacionStock
        Dim StkUpdtErrDta() As StockUpdateData

        ' Without lots, a single line carries the counted units for today. Its location is the
        ' warehouse's location marked Predeterminada, or, when there is none, the location
        ' returned by Parametro().UbicacionNoDefinida.
        If Not MBlnGestLotes Then
            Dim StkDt As New StockData(Me.TxtArticulo.Text, _
                                       Me.TxtAlmacen.Text, _
                                       Me.NtbUnidadesContadas.Value, _
                                       0, 0, Today.Date, enumTipoMovimiento.NoIndefinido)

            Dim filtAlmUbi As New Filter
            filtAlmUbi.Add("IDAlmacen", FilterOperator.Equal, Me.TxtAlmacen.Text)
            filtAlmUbi.Add("Predeterminada", FilterOperator.Equal, 1)
            Dim dtAlmUbi As DataTable = New AlmacenUbicacion().Filter(filtAlmUbi, Nothing, Nothing)

            If Not dtAlmUbi Is Nothing AndAlso dtAlmUbi.Rows.Count > 0 Then
                StkDt.Ubicacion = dtAlmUbi.Rows(0).Item("IDUbicacion")
            Else
                StkDt.Ubicacion = Nz(New Parametro().UbicacionNoDefinida(), String.Empty)
            End If

            ReDim Preserve StkData(UBound(StkData) + 1)
            StkData(UBound(StkData)) = StkDt
        Else
            ' With lots, the Lote object for article and warehouse supplies one StockData per
            ' existing lot, and every one of them is sent in the batch.
            Dim ObjLote As New Lote(Me.TxtArticulo.Text, Me.TxtAlmacen.Text)
            ObjLote.Cantidad = Me.NtbUnidadesContadas.Value
            ObjLote.FechaDocumento = Today.Date
            ObjLote.TipoMovimiento = enumTipoMovimiento.NoIndefinido

            Dim Find As Boolean = False

            For Each DD As StockData In ObjLote.StockData
                ' The lot match ignores case. Example: lots L1 (stock 5) and L2 (stock 3) with the
                ' user typing "l2" and 10 units gives L1 sent as 5 and L2 as 10.
                If DD.Lote.ToLower = Me.TxtLote.Text.ToLower Then
                    DD.Cantidad = Me.NtbUnidadesContadas.Value
                    Find = True
                Else
                    ' Other lots are sent with their current StockFisico read from the Lote's
                    ' DataTable. Quotes in the lot are doubled so the Select expression stays
                    ' valid, and a row is expected for each lot.
                    Dim row() As DataRow = ObjLote.DataTable.Select("Lote = '" & Replace(DD.Lote, "'", "''") & "'")
                    DD.Cantidad = row(0)("StockFisico")
                End If

                DD.FechaDocumento = Today.Date
                DD.TipoMovimiento = enumTipoMovimiento.NoIndefinido

                ReDim Preserve StkData(UBound(StkData) + 1)
                StkData(UBound(StkData)) = DD
            Next

            ' A typed lot not among the existing ones is added as a new line, with the same
            ' default-location rule as the non-lot case.
            If Not Find Then

                Dim DRTest As New StockData(Me.TxtArticulo.Text, _
                                        Me.TxtAlmacen.Text, _
                                       Me.NtbUnidadesContadas.Value, _
                                       0, 0, Today.Date, enumTipoMovimiento.NoIndefinido)
                DRTest.Lote = TxtLote.Text

                Dim filtAlmUbi As New Filter
                filtAlmUbi.Add("IDAlmacen", FilterOperator.Equal, Me.TxtAlmacen.Text)
                filtAlmUbi.Add("Predeterminada", FilterOperator.Equal, 1)
                Dim dtAlmUbi As DataTable = New AlmacenUbicacion().Filter(filtAlmUbi, Nothing, Nothing)

                If Not dtAlmUbi Is Nothing AndAlso dtAlmUbi.Rows.Count > 0 Then
                    DRTest.Ubicacion = dtAlmUbi.Rows(0).Item("IDUbicacion")
                Else
                    DRTest.Ubicacion = Nz(New Parametro().UbicacionNoDefinida(), String.Empty)
                End If

                ReDim Preserve StkData(UBound(StkData) + 1)
                StkData(UBound(StkData)) = DRTest
            End If
        End If

        StkDta = New DataTratarStocks(StkData, True)

        ' Runs ProcesoStocks.InventarioMasivo through ExpertisApp.ExecuteTask on the whole batch
        ' and gets one StockUpdateData back per processed entry.
        StkUpdtDta = ExpertisApp.ExecuteTask(Of DataTratarStocks, StockUpdateData())(AddressOf ProcesoStocks.InventarioMasivo, StkDta)

        ' Collects only the results whose Estado is ERROR_, growing the array one slot at a time.
        ReDim StkUpdtErrDta(-1)
        If Not StkUpdtDta Is Nothing AndAlso StkUpdtDta.Length > 0 Then
            For Each StkUdt As StockUpdateData In StkUpdtDta
                If StkUdt.Estado = EstadoStock.ERROR_ Then
                    ReDim Preserve StkUpdtErrDta(StkUpdtErrDta.Length)
                    StkUpdtErrDta(StkUpdtErrDta.Length - 1) = StkUdt
                End If
            Next
        End If

        ' The question appears only when errors and successes are mixed. For example, 1 error out
        ' of 3 asks, and Yes shows just that one. When all or none failed, the full list is shown
        ' without asking.
        If StkUpdtErrDta.Length > 0 AndAlso StkUpdtDta.Length <> StkUpdtErrDta.Length Then
            If Expertis.Engine.UI.ExpertisApp.GenerateMessage("Se han producido errores en el Inventario. " & _
                                                              "¿Quiere ver sólo los registros erróneos?", _
                                                              MessageBoxButtons.YesNo, _
                                                              MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                StkUpdtDta = StkUpdtErrDta
            End If
        End If

        ' The result detail is always shown, and the form is then cleared whether or not errors
        ' occurred.
        FrmDetalle = New DetalleActualizacionStock
        FrmDetalle.DataSource = StkUpdtDta
        FrmDetalle.ShowDialog()

        Me.ClearForm()
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Runs on every activation, so the fonts are reapplied each time the form regains focus, with
    ''' the same Font each time.
    ''' </summary>
    Private Sub FrmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.ProcesarEstilos(Me)
    End Sub

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close path, including F12, passes through this confirmation.
        Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoAceptarCancelar
        Me.MyMessage.Title = "Salir Programa"
        Me.MyMessage.Message = "¿Desea Salir del Programa?"

        If Me.MyMessage.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The session is closed only when the user confirms; otherwise the close is cancelled
            ' and the form stays open.
            ExpertisApp.CloseSession()
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadForm()
    End Sub

#End Region

    ''' <summary>
    ''' The base result is returned, and a function key acted on here counts as processed.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The base handling runs first; its result is kept for keys not handled below.
        Dim Handled As Boolean = MyBase.ProcessDialogKey(keyData)

        ' keyData is compared whole, so F3 with a modifier such as Shift does not match these
        ' cases.
        Select Case keyData
            Case Windows.Forms.Keys.F12 ' Salir
                Me.Close()
                Handled = True

            Case Windows.Forms.Keys.F3 ' Buscar Artículo
                Me.BtnSearchArticulo.PerformClick()
                Handled = True

            Case Windows.Forms.Keys.F4 ' Buscar Almacén
                Me.BtnSearchAlmacen.PerformClick()
                Handled = True

            Case Windows.Forms.Keys.F9 ' Aceptar
                ' F9 and F10 act only when the button is visible, so the keys cannot bypass the
                ' visibility rules of CheckLoteUnidades.
                If Me.BtnAceptar.Visible Then
                    Me.BtnAceptar.PerformClick()
                    Handled = True
                End If

            Case Windows.Forms.Keys.F10 ' Cancelar
                If Me.BtnCancelar.Visible Then
                    Me.BtnCancelar.PerformClick()
                    Handled = True
                End If
        End Select
        Return Handled
    End Function

    Private Sub BtnSearchArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchArticulo.Click
        Me.BuscadorArticulo()
    End Sub

    Private Sub BtnSearchAlmacen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchAlmacen.Click
        Me.BuscadorAlmacen()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Moving focus off the current field lets that field's Validated handler run before the
        ' data is checked and saved.
        Me.TxtCodigoBarras.Focus()

        ' Comprobar Datos
        If Me.CheckData Then
            Me.SaveData()
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.MyMessage.ModoBotones = frmMessage.enumModoBotones.ModoSiNo
        Me.MyMessage.Title = "Cancelar Datos"
        Me.MyMessage.Message = "¿Desea cancelar los datos introducidos?"

        ' ClearForm runs only when the dialog returns OK; any other answer keeps the entered data.
        If Me.MyMessage.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.ClearForm()
        End If
    End Sub

    Private Sub TxtCodigoBarras_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigoBarras.Validated
        ' Leaving the barcode field runs the article lookup, in which the barcode takes priority.
        Me.SearchArticulo()
    End Sub

    Private Sub TxtRefProveedor_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefProveedor.Validated
        ' The supplier reference is used only when barcode and article code are both empty.
        Me.SearchArticulo()
    End Sub

    Private Sub TxtArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArticulo.Validated
        ' The barcode is cleared first because SearchArticulo gives the barcode priority and would
        ' otherwise ignore the typed code.
        Me.TxtCodigoBarras.Text = String.Empty
        Me.SearchArticulo()
    End Sub

    Private Sub TxtAlmacen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAlmacen.Validated
        ' Leaving the warehouse field refreshes the stock for the article-warehouse pair.
        Me.SearchAlmacen()
    End Sub

    Private Sub TxtLote_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLote.Validated
        ' The lot decides whether Accept/Cancel appear for lot-managed articles.
        Me.CheckLoteUnidades()
    End Sub

    Private Sub NtbUnidadesContadas_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbUnidadesContadas.Validated
        ' Validating the units also re-evaluates the buttons, which covers articles without lots.
        Me.CheckLoteUnidades()
    End Sub

End Class
