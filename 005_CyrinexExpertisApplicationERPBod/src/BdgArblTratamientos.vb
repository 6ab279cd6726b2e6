' Shows, as a tree, how the wines that match the filter were built up from earlier wines and
' materials. Running the query clears the tree. A first server task returns the IDs of the
' matching wines. For each ID, a second task returns a two-table DataSet, and PintarNodos turns it
' into nodes. Each node keeps its DataRow in Tag, so selecting a node fills the info labels and
' the context menu can open the node's operation. Option Compare Text makes every string
' comparison here case-insensitive, including the highlight checks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.General
Imports Cyrinex.Expertis.Engine.Information
Imports Cyrinex.Expertis.Engine.UI.Controls.Funciones

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BodegaBascula
Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Application.ERP.Obra


Public Class BdgArblTratamientos
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Builds the designer controls before touching Splitter1, because the splitter only exists
    ''' after InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        Splitter1.BackColor = Settings.FlatBorderColor

    End Sub


#End Region

    ''' <summary>
    ''' Holds the litres unit read from BdgParametro when the form loads.
    ''' </summary>
    Private mstrUDMedidaLitros As String

    ''' <summary>
    ''' The steps run in this order so that the tank-type combo, toolbar and parameter data are
    ''' ready before LoadParams, which can start a query at once through Execute.
    ''' </summary>
    Private Sub BdgArblTratamientos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cbxTipoDeposito.DataSource = New EnumData(GetType(TipoDeposito))
        LoadConfigToolbar()

        LoadERPData()

        Call General.CreateDatatableFactores()

        LoadParams()
    End Sub

    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub LoadERPData()
      Dim objParametro As New BdgParametro
      mstrUDMedidaLitros = objParametro.UnidadesCampoLitros()
    End Sub

    ''' <summary>
    ''' When the form is opened with a Params hashtable, it takes the keys IDEntrada and NEntrada,
    ''' fills the entry filter with them and runs the tree query immediately.
    ''' </summary>
    Private Sub LoadParams()
        If Not Me.Params Is Nothing Then
            Dim objParams As Hashtable = Me.Params

            AdvEntrada.Value = objParams("IDEntrada")
            AdvEntrada.Text = CStr(objParams("NEntrada"))

            Execute()
        End If
    End Sub

#Region "Eventos"

    Private Sub BdgArblTratamientos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        PintarArbol()
    End Sub

    ''' <summary>
    ''' Resets the filter controls that the tree query reads. The numeric fields go back to 0 rather
    ''' than empty, so a cleared form sends 0 percent and 0 litres. The cleared date makes
    ''' PintarArbol fall back to Date.MinValue.
    ''' </summary>
    Protected Overrides Sub OnFilterCleared(ByVal e As System.EventArgs)
        Me.AdvIDNave.Text = String.Empty
        Me.AdvIDDeposito.Text = String.Empty
        Me.cbxTipoDeposito.Value = DBNull.Value
        Me.AdvIDArticuloVino.Text = String.Empty
        Me.AdvIDTipoVino.Text = String.Empty
        Me.AdvIDFamiliaVino.Text = String.Empty
        Me.AdvIDSubFamiliaVino.Text = String.Empty
        Me.txtLoteVino.Text = String.Empty
        Me.AdvIDMaterial.Text = String.Empty
        Me.txtLoteMaterial.Text = String.Empty

        Me.ntxPrctjInf.Value = 0
        Me.ntxLitrosHst.Value = 0
        Me.cbxFechaInferior.TextBox.Clear()

    End Sub

#End Region

#Region "Arbol"

    ''' <summary>
    ''' Runs on every QueryExecuting and rebuilds the whole tree from the current filter values. The
    ''' tree is hidden while nodes are added, and the Finally block shows it again even if a server
    ''' task throws.
    ''' </summary>
    Private Sub PintarArbol()
        Try
            Me.ulArticulo.Text = String.Empty
            Me.ulDeposito.Text = String.Empty
            Me.ulDescripcion.Text = String.Empty
            Me.ulFecha.Text = String.Empty

            Me.tvwTratamientos.Visible = False
            Me.tvwTratamientos.Nodes.Clear()

            Dim Fecha1 As Date = Date.MinValue
            Dim IDTipoDep1 As Integer

            If (Not cbxFechaInferior.IsNullDate) Then
                Fecha1 = CDate(cbxFechaInferior.Value)
            End If

            ' -1 is sent when no tank type is chosen in the combo.
            IDTipoDep1 = -1


            If (Length(cbxTipoDeposito.Value) > 0) Then
                IDTipoDep1 = CType(cbxTipoDeposito.Value, Integer)
            End If


            Dim objVino As BdgVino
            Dim objSetGetArbolTratamientosImpl As BdgVino.SetGetArbolTratamientosImpl
            Dim objStGetArbolTratamientoExpl As BdgVino.StGetArbolTratamientoExpl

            Dim idvino As Guid
            Dim Lstidvino() As Guid
            Dim dsArbol As DataSet

            objVino = New BdgVino

            ' Packs the text filters, the entry number (0 when empty) and the tank type for the
            ' task that selects the matching wine IDs.
            objSetGetArbolTratamientosImpl = New BdgVino.SetGetArbolTratamientosImpl(Me.AdvIDNave.Text, Me.AdvIDDeposito.Text, Me.AdvIDArticuloVino.Text _
                                                                                     , Me.AdvIDTipoVino.Text, AdvIDFamiliaVino.Text, Me.AdvIDSubFamiliaVino.Text _
                                                                                     , Me.txtLoteVino.Text _
                                                                                     , Me.AdvIDMaterial.Text, Me.txtLoteMaterial.Text _
                                                                                     , CInt(Nz(Me.AdvEntrada.Value, 0)) _
                                                                                     , IDTipoDep1)


            Lstidvino = ExpertisApp.ExecuteTask(Of BdgVino.SetGetArbolTratamientosImpl, System.Guid())(AddressOf BdgVino.GetArbolTratamientosImpl, objSetGetArbolTratamientosImpl)

            ' Each wine ID gets its own explosion query and paints its own roots at the top level.
            ' Three IDs therefore give three separate subtrees. CInt rounds fractional percentage
            ' and litre values to whole numbers before they are sent.
            For Each idvino In Lstidvino

                objStGetArbolTratamientoExpl = New BdgVino.StGetArbolTratamientoExpl(idvino, CInt(Nz(Me.ntxPrctjInf.Value, 0)), CInt(Nz(Me.ntxLitrosHst.Value, 0)), Fecha1)

                dsArbol = ExpertisApp.ExecuteTask(Of BdgVino.StGetArbolTratamientoExpl, DataSet)(AddressOf BdgVino.GetArbolTratamientosExpl, objStGetArbolTratamientoExpl)

                Call PintarNodos(dsArbol, Me.AdvIDArticuloVino.Text, Me.AdvIDMaterial.Text, Me.txtLoteMaterial.Text)

            Next idvino

        Finally
            Me.tvwTratamientos.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Table 0 holds one row per wine in the tree, each with its own id and its parent id (idpdr);
    ''' 0 means a root. Table 1 holds the materials, keyed by IDVino. A null DataSet or one with
    ''' fewer than two tables paints nothing.
    ''' </summary>
    Private Sub PintarNodos(ByVal ds As DataSet, ByVal IDArticulo As String, ByVal IDMaterial As String, ByVal LoteMaterial As String)
        If ds Is Nothing Then
        ElseIf ds.Tables.Count < 2 Then
            Exit Sub
        Else
            Dim dtVino As DataTable
            Dim dtVinoMat As DataTable

            Dim dvVinoMat As DataView
            Dim nIndexImagen As Integer

            Dim cols() As TreeNodeCollection
            Dim intIDPadre As Integer = 0

            dtVino = ds.Tables(0)
            dtVinoMat = ds.Tables(1)

            dvVinoMat = New DataView(dtVinoMat)
            dvVinoMat.Sort = "IDVino"

            If dtVino.Rows.Count > 0 Then
                ' The lookup array is sized from the last row's id. This relies on the rows
                ' arriving ordered by id, with every parent before its children.
                intIDPadre = CType(dtVino.Rows(dtVino.Rows.Count - 1)("id"), Integer)
            End If

            ' cols(n) holds the child collection of the node whose id is n. Example: rows id 1
            ' (idpdr 0) and id 2 and 3 (idpdr 1) give an array of 0..3; row 1 goes under the tree
            ' root, and rows 2 and 3 go under node 1.
            ReDim cols(intIDPadre)

            cols(0) = Me.tvwTratamientos.Nodes

            Dim rowVino As DataRow
            Dim rowVinoMat As DataRowView
            Dim nod As TreeNode
            Dim nodMaterial As TreeNode

            Dim IDDepConOrigen As String
            Dim strTexto As String
            Dim Origen As Object

            For Each rowVino In dtVino.Rows
                IDDepConOrigen = CType(rowVino("IDDeposito"), String)

                Origen = rowVino("Origen")
                ' Chooses the icon from the origin and, for manual wines, from the tank type. In
                ' any other case the index is not reassigned and keeps the previous row's value (0
                ' on the first row).
                If Origen = Business.Bodega.BdgOrigenVino.Manual Then
                    Dim TipoDep As Object = rowVino("TipoDeposito")
                    If TipoDep = TipoDeposito.Deposito Or _
                       TipoDep = TipoDeposito.Barrica Or _
                       TipoDep = TipoDeposito.Botellero Then
                        nIndexImagen = 0
                    ElseIf TipoDep = TipoDeposito.Jaulon Then
                        nIndexImagen = 2
                    End If
                ElseIf Origen = Business.Bodega.BdgOrigenVino.Uva Then
                    nIndexImagen = 1
                ElseIf Origen = Business.Bodega.BdgOrigenVino.Ofs Then
                    nIndexImagen = 3
                End If


                ' Example: tank D1, Prctj 45.567 and article A1 give "D1 - 45.57% - <short date> -
                ' A1". The "0.0#" format turns 45 into "45.0".
                strTexto = IDDepConOrigen & " - " & Format(rowVino("Prctj"), "0.0#") & "%" & " - " & CDate(rowVino("Fecha")).ToShortDateString & " - " & rowVino("IDArticulo")

                If Length(rowVino("Lote")) > 0 Then
                    strTexto = strTexto & " | " & rowVino("Lote")
                End If

                If Not rowVino.IsNull("NOperacion") Then
                    strTexto = strTexto & " - Op: " & rowVino("NOperacion")
                End If

                nod = cols(rowVino("idpdr")).Add(strTexto)

                ' Registers this node's children so that later rows whose idpdr equals this ID can
                ' be attached under it.
                cols(rowVino("ID")) = nod.Nodes

                nod.ImageIndex = nIndexImagen
                nod.SelectedImageIndex = nIndexImagen
                ' Wine and material nodes both store a DataRow in Tag. The selection and menu
                ' handlers read IDVino and NOperacion from it without checking which kind of node
                ' it is.
                nod.Tag = rowVino
                nod.Expand()

                ' Highlights and scrolls to wines whose article equals the article filter, but
                ' only when that filter is filled in.
                If Len(IDArticulo) > 0 AndAlso rowVino("IDArticulo") = IDArticulo Then
                    nod.BackColor = Color.LightGray
                    nod.EnsureVisible()
                End If

                Dim rowsMat() As DataRowView
                ' Uses the view sorted on IDVino to get the material rows of this wine, which
                ' become leaf nodes under it with icon 4.
                rowsMat = dvVinoMat.FindRows(rowVino("IDVino"))

                For Each rowVinoMat In rowsMat
                    strTexto = rowVinoMat("IDArticulo") & " - " & rowVinoMat("DescArticulo") & " - "
                    Dim Cantidad1 As Double = rowVinoMat("Cantidad")
                    ' The "N" format uses the current culture's group separator and two decimals,
                    ' so 1234.5 shows as "1,234.50" under en-US.
                    strTexto = strTexto & Cantidad1.ToString("N") & " - " & rowVinoMat("IDUdInterna")
                    If Length(rowVinoMat("Lote")) > 0 Then
                        strTexto = strTexto & " - Lote " & rowVinoMat("Lote")
                    End If
                    strTexto = strTexto & " - " & CDate(rowVinoMat("Fecha")).ToShortDateString
                    If Not IsDBNull(rowVinoMat("NOperacion")) Then
                        strTexto = strTexto & " - Op: " & rowVinoMat("NOperacion")
                    End If

                    nodMaterial = nod.Nodes.Add(strTexto)

                    nodMaterial.ImageIndex = 4
                    nodMaterial.SelectedImageIndex = 4
                    nodMaterial.Tag = rowVinoMat.Row

                    ' Appending String.Empty turns a DBNull lot into "" before it is compared with
                    ' the lot filter.
                    If (rowVinoMat("IDArticulo") = IDMaterial) OrElse (Len(LoteMaterial) > 0 AndAlso rowVinoMat("Lote") & String.Empty = LoteMaterial) Then
                        nodMaterial.BackColor = Color.LightGray
                        nodMaterial.EnsureVisible()
                    End If
                Next
            Next rowVino

        End If
    End Sub

    ''' <summary>
    ''' Right-clicking selects the node under the cursor, which also raises AfterSelect and
    ''' refreshes the info labels. The menu is always shown, but "open operation" is enabled only
    ''' when the node's row has an operation number. When the click hits no node, row stays Nothing
    ''' and that item is disabled.
    ''' </summary>
    Private Sub tvwTratamientos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwTratamientos.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim nodeSelected As TreeNode
            Dim row As DataRow
            nodeSelected = Me.tvwTratamientos.GetNodeAt(e.X, e.Y)

            If Not nodeSelected Is Nothing Then
                Me.tvwTratamientos.SelectedNode = nodeSelected
                row = nodeSelected.Tag
            End If

            If Not row Is Nothing AndAlso Length(row("NOperacion")) <> 0 Then
                Me.mnuOperacion.Enabled = Janus.Windows.UI.InheritableBoolean.True
            Else
                Me.mnuOperacion.Enabled = Janus.Windows.UI.InheritableBoolean.False
            End If

            Me.mnuOperaciones.Show()
        Else
            Me.tvwTratamientos.SelectedNode = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Uses the IDVino of the row stored on the node. For a material node this is the wine it was
    ''' added to.
    ''' </summary>
    Private Sub tvwTratamientos_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwTratamientos.AfterSelect

        Dim row As DataRow
        If Not e.Node Is Nothing Then
            row = e.Node.Tag
        End If

        If Not row Is Nothing Then
            ShowInfo(row("IDVino"))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reads the first row of the frmBdgArblTratamientosInfo view for the wine. When nothing comes
    ''' back, the labels keep their values; PintarArbol blanks them on each query.
    ''' </summary>
    Private Sub ShowInfo(ByVal IDVino As Guid)
        'Cargar dataTable
        Dim dt As DataTable
        Dim oBr As New DataEngine

        dt = oBr.Filter("frmBdgArblTratamientosInfo", New GuidFilterItem("IDVino", IDVino))

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Me.ulArticulo.Text = dt.Rows(0)("IDarticulo")

            Me.ulDeposito.Text = dt.Rows(0)("IDDeposito")
            Me.ulDescripcion.Text = dt.Rows(0)("DescArticulo")
            Me.ulFecha.Text = dt.Rows(0)("Fecha")
        End If
    End Sub

    ''' <summary>
    ''' Works on the node that the right-click selected in tvwTratamientos_MouseDown. It opens the
    ''' operations form filtered by that node's operation number.
    ''' </summary>
    Private Sub CtxMnuOperacion_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuOperacion.Click
        Dim nodeSelected As TreeNode
        nodeSelected = Me.tvwTratamientos.SelectedNode

        Dim row As DataRow = nodeSelected.Tag

        If Not row Is Nothing AndAlso Not row.IsNull("NOperacion") Then
            ExpertisApp.OpenForm("BDGOPERCN", New StringFilterItem("NOperacion", row("NOperacion")))
        End If
    End Sub

    ''' <summary>
    ''' Hides the tree while collapsing so that it is redrawn once and not once per node; expanding
    ''' all below does the same.
    ''' </summary>
    Private Sub mnuContraerTodo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuContraerTodo.Click
        Me.tvwTratamientos.Visible = False
        Me.tvwTratamientos.CollapseAll()
        Me.tvwTratamientos.Visible = True
    End Sub

    Private Sub mnuExpandirTodo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuExpandirTodo.Click
        Me.tvwTratamientos.Visible = False
        Me.tvwTratamientos.ExpandAll()
        Me.tvwTratamientos.Visible = True
    End Sub


End Class
