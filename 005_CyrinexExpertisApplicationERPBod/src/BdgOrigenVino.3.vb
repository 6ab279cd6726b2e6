' Handles the context-menu commands of a wine-origin traceability control and draws its
' traceability tree. Most menu handlers read a key from the current selection and, when it is not
' empty, close any open instance of the target form before reopening it filtered to that key, so
' the form reloads with the new filter instead of keeping its old one. The tree is driven by
' mValue, an array of wine IDs. PintarArbolTrazabilidad paints one entry per row of a detail
' query, while expansion paints detailed explosion data per wine and keeps each result in
' mlstExplosionArbol. GetTextoNodo and SettingAparienciaNodoVino are overridable hooks that build
' a node's label and pick its image. Option Compare Text makes the unit-code comparisons in
' GetTextoNodo case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

#End Region

#Region " Menu "
#Region " Verer operación "
    ''' <summary>
    ''' Len of the operation number is used as a Boolean, so an empty or Nothing value gives 0 and
    ''' nothing is opened.
    ''' </summary>
    Private Sub mnuOperacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOperacion.Click
        Dim NumOperacion As String
        Dim FormName As String
        NumOperacion = Me.GetSelectedNOperacion
        If Len(NumOperacion) Then
            FormName = "BDGOPERCN"
            ' Closing an already open form first makes OpenForm build a fresh instance with this
            ' filter rather than showing the old one.
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, _
                New Engine.StringFilterItem("NOperacion", NumOperacion))
        End If
    End Sub

    ''' <summary>
    ''' Opens the cost breakdown of mIDVino, the control's current wine, not the selected node's
    ''' wine. The cut-off date comes from the selected row and is passed under the "FechaHasta" key.
    ''' </summary>
    Private Sub mnuDesgloseCoste_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDesgloseCoste.Click
        If mIDVino <> Guid.Empty Then
            Dim Fecha As Date = GetSelectedFecha()
            Dim HT As Hashtable = New Hashtable
            HT.Add("FechaHasta", Fecha)
            Dim FormName As String = "BDGCOSTE"
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, _
            New Engine.GuidFilterItem("IDVino", FilterOperator.Equal, mIDVino), HT)
        End If
    End Sub

    ''' <summary>
    ''' Same as the cost breakdown command, except the cut-off date is today instead of the selected
    ''' row's date.
    ''' </summary>
    Private Sub mnuDesgloseCosteActual_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDesgloseCosteActual.Click
        If mIDVino <> Guid.Empty Then
            Dim HT As Hashtable = New Hashtable
            HT.Add("FechaHasta", Today)
            Dim FormName As String = "BDGCOSTE"
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, _
            New Engine.GuidFilterItem("IDVino", FilterOperator.Equal, mIDVino), HT)
        End If
    End Sub
    ''' <summary>
    ''' Uses the wine of the selected node; Guid.Empty means nothing usable is selected.
    ''' </summary>
    Private Sub mnuEntradaUvaDeposito1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuEntradaUvaDeposito1.Click
        Dim IDVino As Guid = Me.GetSelectedVino
        If Not IDVino.Equals(Guid.Empty) Then
            Me.AbrirEntradaUvasDeposito(IDVino)
        End If
    End Sub
    ''' <summary>
    ''' Only acts while the tree tab is the selected page; other tabs fall through the Select Case
    ''' untouched.
    ''' </summary>
    Private Sub mnuContraer_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuContraer.Click
        Dim index As Integer = Me.tspSuperior.SelectedIndex

        Select Case index
            Case Me.tpArbol.Index
                ' Hiding the tree while it collapses avoids repainting it node by node.
                Me.tvwExplosionTraza.Visible = False
                Me.tvwExplosionTraza.CollapseAll()
                Me.tvwExplosionTraza.Visible = True
                ' Nodes(0) is read only when the tree holds at least one node.
                If Me.tvwExplosionTraza.Nodes.Count > 0 Then Me.tvwExplosionTraza.TopNode = Me.tvwExplosionTraza.Nodes(0)
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the tree in detailed form for every wine in mValue, then expands it fully. Data
    ''' already fetched is reused from mlstExplosionArbol.
    ''' </summary>
    Private Sub mnuExpandir_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuExpandir.Click
        Dim index As Integer = Me.tspSuperior.SelectedIndex
        Select Case index

            Case Me.tpArbol.Index
                Me.tvwExplosionTraza.Visible = False
                If Not mValue Is Nothing Then

                    Me.tvwExplosionTraza.Nodes.Clear()
                    Dim bdg As New BdgVino

                    Dim exploTraza As BdgVino.DataExplosionDetalladaArbol
                    For i As Integer = 0 To mValue.Length - 1
                        ' The cache is keyed by wine ID, so a second expansion of the same wine
                        ' skips the server task.
                        If mlstExplosionArbol.ContainsKey(mValue(i)) Then
                            exploTraza = mlstExplosionArbol.Item(mValue(i))
                        Else
                            exploTraza = New BdgVino.DataExplosionDetalladaArbol(mValue(i), MyOptions)
                            ' ExecuteTask runs ExplosionDetalladaArbol on the request object and
                            ' returns the filled result, which replaces the request.
                            exploTraza = ExpertisApp.ExecuteTask(Of BdgVino.DataExplosionDetalladaArbol, BdgVino.DataExplosionDetalladaArbol)(AddressOf BdgVino.ExplosionDetalladaArbol, exploTraza)
                            ' Only non-null results are cached, so a wine whose task returned
                            ' Nothing is requested again on the next expansion.
                            If Not exploTraza Is Nothing Then
                                mlstExplosionArbol.Item(mValue(i)) = exploTraza
                            End If
                        End If
                        ' A wine is painted only when both its tree list and its detail list are
                        ' present; otherwise it is skipped and the loop moves on.
                        If Not (exploTraza Is Nothing OrElse exploTraza.ExplosionArbol Is Nothing OrElse exploTraza.ExplosionArbolDetalle Is Nothing) Then
                            PintarNodosArbolTrazabilidad(exploTraza.ExplosionArbol, exploTraza.ExplosionArbolDetalle, Nothing)
                        End If
                    Next i

                End If
                ' ExpandAll runs after all wines are painted, so newly added nodes are expanded as
                ' well.
                Me.tvwExplosionTraza.ExpandAll()
                Me.tvwExplosionTraza.Visible = True
                If Me.tvwExplosionTraza.Nodes.Count > 0 Then Me.tvwExplosionTraza.TopNode = Me.tvwExplosionTraza.Nodes(0)
        End Select
    End Sub

    ''' <summary>
    ''' Opens the analysis form for the selected node's analysis ID, skipping it when that ID is
    ''' empty.
    ''' </summary>
    Private Sub mnuAnalisis_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAnalisis.Click
        Dim IDVinoAnalisis As String
        Dim FormName As String
        IDVinoAnalisis = Me.GetSelectedAnalisis
        If Length(IDVinoAnalisis) <> 0 Then
            FormName = "BDGVA"
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, _
                New Engine.FilterItem("IDVinoAnalisis", IDVinoAnalisis))
        End If
    End Sub

    ''' <summary>
    ''' Opens the grape intake form filtered by the selected node's intake ID.
    ''' </summary>
    Private Sub mnuEntradaUva_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuEntradaUva.Click
        Dim IDEntrada As String
        Dim FormName As String
        IDEntrada = Me.GetSelectedEntrada
        If Length(IDEntrada) > 0 Then
            FormName = "BDGENTR"
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, _
                New Engine.FilterItem("IDEntrada", IDEntrada))
        End If
    End Sub

    ''' <summary>
    ''' Opens the wine intake form filtered by the selected node's intake number.
    ''' </summary>
    Private Sub mnuEntradaVino_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuEntradaVino.Click
        Dim NEntrada As String
        Dim FormName As String
        NEntrada = Me.GetSelectedEntradaVino
        If Length(NEntrada) > 0 Then
            FormName = "BDGENTVIN"
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, _
                New Engine.FilterItem("NEntrada", NEntrada))
        End If
    End Sub
    ''' <summary>
    ''' Raises LoadArtLote with the article and lot stored in the selected node's Tag. DirectCast
    ''' requires that Tag to be a TagNodo.
    ''' </summary>
    Private Sub mnuLote_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuLote.Click
        If Not (Me.tvwExplosionTraza.SelectedNode Is Nothing) Then
            Dim nodoTag As TagNodo = DirectCast(Me.tvwExplosionTraza.SelectedNode.Tag, TagNodo)
            RaiseEvent LoadArtLote(nodoTag.IDArticulo, nodoTag.Lote)
        End If
    End Sub

    ''' <summary>
    ''' The delivery-note number arrives as text and is passed to a numeric filter on IDAlbaran.
    ''' </summary>
    Private Sub mnuSalidaAV_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuSalidaAV.Click
        Dim NAlbaran As String
        Dim FormName As String
        NAlbaran = Me.GetSelectedSalidaAV
        If Length(NAlbaran) > 0 Then
            FormName = "MALB"
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, _
                New Engine.NumberFilterItem("IDAlbaran", NAlbaran))
        End If
    End Sub
    ''' <summary>
    ''' MSTOCK opens with no filter item. The movement ID travels only in the parameter table under
    ''' "IDMovimiento".
    ''' </summary>
    Private Sub mnuOtrasEntradas_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOtrasEntradas.Click
        Dim strNumMov As String
        Dim FormName As String
        strNumMov = Me.GetSelectedOtrasEntradas

        If Length(strNumMov) > 0 Then
            Dim ht As New Hashtable
            ht("IDMovimiento") = strNumMov
            FormName = "MSTOCK"
            If ExpertisApp.IsFormOpen(FormName) Then ExpertisApp.CloseForm(FormName)
            ExpertisApp.OpenForm(FormName, Nothing, ht)
        End If
    End Sub
    ''' <summary>
    ''' Reads the same selection value as the other-intakes command and treats it as a manufacturing
    ''' order number. CLng throws if that text is not numeric.
    ''' </summary>
    Private Sub mnuOfs_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOfs.Click
        Dim idOfs As String = Me.GetSelectedOtrasEntradas
        If Length(idOfs) > 0 Then
            General.AbrirOrdenFabricacion(CLng(idOfs))
        End If

    End Sub
    ''' <summary>
    ''' Only runs when a current wine is set. The dialog collects date, article, unit cost and
    ''' vintage. If it is not cancelled, these values go into a StCrearCosteVendimiaVino for
    ''' mIDVino, which CrearCosteVendimiaVino processes before the confirmation message is shown.
    ''' </summary>
    Private Sub mnuCosteElaboracion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuCosteElaboracion.Click
        If Not mIDVino.Equals(Guid.Empty) Then
            ' Preguntar Fecha, articulo a imputar y el coste unit.
            Using frmLanzarCoste As frmLanzarCosteVendimiaAgrup = New frmLanzarCosteVendimiaAgrup
            With frmLanzarCoste
                frmLanzarCoste.ShowDialog()
                If Not frmLanzarCoste.Cancel Then
                    Dim st As BdgVinoMaterial.StCrearCosteVendimiaVino = _
                        New BdgVinoMaterial.StCrearCosteVendimiaVino( _
                            frmLanzarCoste.Fecha, _
                            frmLanzarCoste.IDArticulo, _
                            frmLanzarCoste.CosteUnitario, _
                            frmLanzarCoste.Vendimia, _
                            Me.mIDVino)

                    ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StCrearCosteVendimiaVino, Object)(AddressOf BdgVinoMaterial.CrearCosteVendimiaVino, st)
                    ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            End With
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Shows the cost history dialog for the current wine; the Using block disposes the modal form
    ''' once it closes.
    ''' </summary>
    Private Sub mnuHcoCosteElaboracion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHcoCosteElaboracion.Click
        If Not mIDVino.Equals(Guid.Empty) Then
            Using frmHco As New frmCosteVendimiaHist
            frmHco.IDVino = mIDVino
            frmHco.ShowDialog()
            End Using
        End If
    End Sub

#End Region

#End Region
#Region " Grafo y trazabilidad "
    Public Sub PintarGrafo()
    End Sub


    ''' <summary>
    ''' Redraws the tree when this option changes, but only once wines have been loaded into mValue.
    ''' </summary>
    Private Sub chkVerOperacionesTraza_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not mValue Is Nothing Then
            Me.PintarArbolTrazabilidad()
        End If
    End Sub

    ''' <summary>
    ''' Redraws the tree after a new maximum level is validated, again only when mValue is set.
    ''' </summary>
    Private Sub NtxtNivelMaximoTraza_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not mValue Is Nothing Then
            Me.PintarArbolTrazabilidad()
        End If
    End Sub


    ''' <summary>
    ''' Builds the basic tree: one query returns the detail rows for every wine in mValue, and each
    ''' row is painted as its own top-level call.
    ''' </summary>
    Protected Sub PintarArbolTrazabilidad()
        Me.tvwExplosionTraza.Visible = False
        Me.tvwExplosionTraza.Nodes.Clear()
        If Not mValue Is Nothing AndAlso mValue.Length > 0 Then
            Dim lstExplosionArbol As New List(Of VinoExplosionArbol)
            ' The Or union makes the query return rows for any of the listed wines.
            Dim Filter As New Engine.Filter(Engine.FilterUnionOperator.Or)
            For i As Integer = 0 To mValue.Length - 1
                Filter.Add(New Engine.FilterItem("IDVino", mValue(i)))
            Next
            Dim dt As DataTable = New Engine.BE.DataEngine().Filter("frmBdgOrigenVinoDetalle", Filter)

            Dim contador As Integer
            For Each row As DataRow In dt.Rows
                ' contador gives each row a sequential ID starting at 1, so with three rows the
                ' IDs are 1, 2 and 3, in the order the query returns them.
                contador = contador + 1
                Dim vinoExplosionArbol As New VinoExplosionArbol
                vinoExplosionArbol.ID = contador
                vinoExplosionArbol.IDVino = CType(row("IDvino"), Guid)
                vinoExplosionArbol.IDPdr = CInt(row("IDPdr"))
                ' Appending String.Empty turns a DBNull column into "" before CStr, so optional
                ' text columns become empty strings instead of throwing.
                vinoExplosionArbol.IDArticulo = CStr(row("IDArticulo") & String.Empty)
                vinoExplosionArbol.DescArticulo = CStr(row("DescArticulo") & String.Empty)
                vinoExplosionArbol.Lote = CStr(row("Lote") & String.Empty)
                ' A null date is stored as Date.MinValue.
                vinoExplosionArbol.Fecha = CDate(Nz(row("Fecha"), Date.MinValue))
                ' IDAlbaran is set only for a positive value; a null or zero value leaves the
                ' property at its default.
                If Nz(row("IDAlbaran"), Nothing) > 0 Then
                    vinoExplosionArbol.IDAlbaran = DirectCast(row("IDAlbaran"), Integer?)
                End If
                vinoExplosionArbol.NOperacion = CStr(row("NOperacion") & String.Empty)
                vinoExplosionArbol.Prctj = CType(row("Prctj"), Decimal)
                vinoExplosionArbol.IDAlmacen = CStr(row("IDAlmacen") & String.Empty)
                vinoExplosionArbol.Origen = CInt(row("Origen"))
                ' Unlike the text columns above, IDDeposito has no String.Empty guard, so this
                ' column must be non-null for CStr to succeed.
                vinoExplosionArbol.IDDeposito = CStr(row("IDDeposito"))
                vinoExplosionArbol.TipoDeposito = CInt(row("TipoDeposito"))
                vinoExplosionArbol.TieneCosteEstanciaNave = CBool(row("TieneCosteEstanciaNave"))
                vinoExplosionArbol.TieneCosteElaboracion = CBool(row("TieneCosteElaboracion"))
                vinoExplosionArbol.TieneCosteInicial = CBool(row("TieneCosteInicial"))
                vinoExplosionArbol.IDUDLitros = CStr(row("IDUDLitros") & String.Empty)
                vinoExplosionArbol.QUdLitros = CType(row("QUdLitros"), Decimal)
                vinoExplosionArbol.IDUdDeposito = CStr(row("IDUdDeposito") & String.Empty)
                vinoExplosionArbol.QUdDeposito = CType(row("QUdDeposito"), Decimal)
                ' The article unit and quantity are filled from the IDUDVino and QUdVino columns.
                vinoExplosionArbol.IDUDArticulo = CStr(row("IDUDVino") & String.Empty)
                vinoExplosionArbol.QUdArticulo = CType(row("QUdVino"), Decimal)

                ' The list holds a single entry at a time: it is painted and then cleared, so each
                ' row is painted on its own.
                lstExplosionArbol.Add(vinoExplosionArbol)
                If Not lstExplosionArbol Is Nothing Then
                    PintarNodosArbolTrazabilidad(lstExplosionArbol, Nothing, Nothing)
                End If
                lstExplosionArbol.Clear()
            Next
        End If
        Me.tvwExplosionTraza.Visible = True
    End Sub

    ''' <summary>
    ''' Builds the node label from depot, upper-cased description, "article | lot | warehouse" and
    ''' the operation text plus number, joined by cS. It then adds an optional percentage and, for
    ''' nodes without IDPdr, the quantities.
    ''' </summary>
    Protected Overridable Function GetTextoNodo(ByVal vinoExpl As VinoExplosionArbol, ByVal TextoOperacion As String) As String
        Dim strTextoNodo As String
        strTextoNodo = vinoExpl.IDDeposito
        strTextoNodo &= cS & UCase(vinoExpl.DescArticulo)
        strTextoNodo &= cS & vinoExpl.IDArticulo & " | " & vinoExpl.Lote & " | " & vinoExpl.IDAlmacen
        strTextoNodo &= cS & TextoOperacion & String.Empty & vinoExpl.NOperacion
        If Me.MyOptions.VerPorcentajes Then
            ' "0.0#" keeps one to two decimals, so 12 shows as "12.0%" and 12.456 as "12.46%".
            strTextoNodo &= cS & Format(vinoExpl.Prctj, "0.0#") & "%"
        End If
        ' Quantities are shown only when IDPdr is 0.
        If Nz(vinoExpl.IDPdr, 0) = 0 Then
            strTextoNodo &= cS & Format(Nz(vinoExpl.QUdLitros, 0), Formato_Numerico) & " " & vinoExpl.IDUDLitros & String.Empty
            ' The depot quantity is added only when its unit differs from the litre unit. Because
            ' comparison is textual, "L" and "l" count as equal.
            If vinoExpl.IDUdDeposito & String.Empty <> vinoExpl.IDUDLitros & String.Empty Then
                strTextoNodo &= " / " & Format(Nz(vinoExpl.QUdDeposito, 0), Formato_Numerico) & " " & vinoExpl.IDUdDeposito & String.Empty
            End If
            ' The article quantity is added only when its unit differs from both others. For
            ' example, with litre unit L, depot unit L and article unit KG, the label ends "… L /
            ' … KG".
            If vinoExpl.IDUDArticulo & String.Empty <> vinoExpl.IDUDLitros & String.Empty AndAlso _
                vinoExpl.IDUDArticulo & String.Empty <> vinoExpl.IDUdDeposito & String.Empty Then
                strTextoNodo &= " / " & Format(Nz(vinoExpl.QUdArticulo, 0), Formato_Numerico) & " " & vinoExpl.IDUDArticulo & String.Empty
            End If
        End If

        Return strTextoNodo
    End Function

    ''' <summary>
    ''' The image depends on Origen. Manual wines are split by depot type: deposit, barrel and
    ''' bottle rack use 0, and Jaulon uses 2. Uva uses 1, Ofs uses 3 and AV uses 21. Any other
    ''' origin or depot type leaves IndexImagen at its default.
    ''' </summary>
    Protected Overridable Function SettingAparienciaNodoVino(ByVal vinoExpl As VinoExplosionArbol) As DataAparienciaNodo
        '   En esta función se asigna el texto a mostrar del nodo y la imagen
        Dim da As New DataAparienciaNodo
        da.Texto = "Operación: "
        Select Case vinoExpl.Origen
            Case Business.Bodega.BdgOrigenVino.Manual
                Select Case CType(vinoExpl.TipoDeposito, TipoDeposito)
                    Case TipoDeposito.Deposito, TipoDeposito.Barrica, TipoDeposito.Botellero
                        da.IndexImagen = 0
                    Case TipoDeposito.Jaulon
                        da.IndexImagen = 2
                End Select
            Case Business.Bodega.BdgOrigenVino.Uva
                da.IndexImagen = 1
            Case Business.Bodega.BdgOrigenVino.Ofs
                da.IndexImagen = 3
            Case Business.Bodega.BdgOrigenVino.AV
                da.IndexImagen = 21
                ' Only the AV origin replaces the "Operación: " label prefix.
                da.Texto = "AV: "
        End Select
        Return da
    End Function
#End Region
End Class
