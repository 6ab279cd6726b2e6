' Builds a TreeView of an article's components, opens maintenance forms for articles,
' characteristics and formulas, and sets up a grid column's editor from a characteristic's value
' type. PintarEstructura looks up the parent article's structures, fetches each structure's
' component rows and passes every row to PintarNodoComponente. That routine adds a node under the
' given node, or at the root when none is given, picks its icon and stores a NodoEstructura in the
' node's Tag. Tag carries the depth, so a later call that passes this node as oNode can number the
' child level. Option Compare Text makes string comparisons here, such as the EntityName checks,
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Configurador.BE.BusinessHelper
Imports Cyrinex.Expertis.Business.Negocio.BE.BusinessHelper
Imports Cyrinex.Expertis.Businness.Articulos.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business

Friend Module General
    ''' <summary>
    ''' Form keys passed to ExpertisApp.OpenForm by the Abrir routines below.
    ''' </summary>
    Private Const cnMNTO_CARACTERISTICA As String = "CFGCARACT"
    Private Const cnMNTO_FORMULA As String = "FORMULAS"
    Private Const cnMNTO_ARTICULO_CONFIG As String = "ANRTICULOCONFIG"
    Private Const cnMNTO_ARTICULO As String = "MARTICULO"

    Public Const cnVER_FORMULA As String = "Ver Fórmula"
    Public Const cnVER_CARACTERISTICA As String = "Ver Característica"
    Public Const cnVER_ARTICULO As String = "Ver Artículo"
    Public Const cnVER_ARTICULO_CONFIG As String = "Ver Artículo Configuración"


    ''' <summary>
    ''' Values are assigned as node ImageIndex and SelectedImageIndex, so they must match the
    ''' positions in the tree's image list.
    ''' </summary>
    Public Enum IconIndex
        RegistroSeleccionado = 0
        Articulo = 1
        ArticuloCompra = 2
        ArticuloVenta = 3
        ArticuloFabricacion = 4
    End Enum

    ''' <summary>
    ''' Holds the data kept in each tree node's Tag by PintarNodoComponente; Nivel lets child nodes
    ''' work out their depth.
    ''' </summary>
    Public Class NodoEstructura
        Public IDArticulo As String
        Public DescArticulo As String
        Public IDEstructura As String
        Public EsComponente As Boolean
        Public IDEstrComp As Integer
        Public Nivel As Integer
        Public TipoNodo As IconIndex
        Public Configurable As Boolean
        ''' <summary>
        ''' Root-node constructor: level 1, and IDEstrComp -1 marks that no component row is linked.
        ''' </summary>
        Sub New(ByVal strIDArticulo As String)
            Me.Nivel = 1
            Me.IDArticulo = strIDArticulo
            Me.IDEstrComp = -1
        End Sub
        ''' <summary>
        ''' When drNodo is Nothing only Nivel and TipoNodo are set; otherwise the row must have
        ''' IDArticulo, Configurable and IDEstructura columns or the indexer throws.
        ''' </summary>
        Sub New(ByVal drNodo As DataRow, ByVal objTipoNodo As IconIndex, ByVal intNivel As Integer)
            Me.Nivel = intNivel
            If Not IsNothing(drNodo) Then
                ' Set only when the column exists and is non-empty, so in this constructor it
                ' otherwise stays at the Integer default 0, not -1.
                If drNodo.Table.Columns.Contains("IDEstrComp") AndAlso Length(drNodo("IDEstrComp")) > 0 Then
                    Me.IDEstrComp = drNodo("IDEstrComp")
                End If
                Me.IDArticulo = drNodo("IDArticulo") & String.Empty
                Me.Configurable = Nz(drNodo("Configurable"), False)
                Me.IDEstructura = drNodo("IDEstructura") & String.Empty

                'Si en la table viene algun campo mal formador por alguna influencia directa en el 
                'data engine, en vez de tocar todo su codeFluent, solo hay que decirle como llamarlo.
                If drNodo.Table.Columns.Contains("IDComponente") Then
                    Me.IDArticulo = drNodo("IDComponente") & String.Empty
                    If drNodo.Table.Columns.Contains("DescComponente") Then
                        Me.DescArticulo = drNodo("DescComponente") & String.Empty
                    End If
                    Me.EsComponente = True
                End If
            End If
            Me.TipoNodo = objTipoNodo

        End Sub

    End Class

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Acción general para pintar los componentes de un artículo.
    ''' </summary>
    ''' <param name="strIDArticuloPadre">String indicando el Artículo Padre.</param>
    ''' <param name="TreeEstructura">TreeView a pintar</param>
    ''' <param name="oNode">Último aodo creado</param>
    ''' <remarks>El último parámentro se usa para formulo cuya definición del componente se 
    '''          hace mendiante formulas y se requeire poder garantizar continuar por un determinado 
    '''          camino. cuando no existe el valor, busca el principal.</remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub PintarEstructura(ByVal strIDArticuloPadre As String, ByVal TreeEstructura As TreeView, Optional ByVal oNode As TreeNode = Nothing, Optional ByVal strIDEstructura As String = Nothing)
        ' With no structure ID, only the parent's principal structure is matched; otherwise the
        ' exact structure given.
        Dim MiFiltro As New Cyrinex.Expertis.Engine.Filter
        MiFiltro.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDArticulo", strIDArticuloPadre))
        If Length(strIDEstructura) = 0 Then
            MiFiltro.Add(New Cyrinex.Expertis.Engine.BooleanFilterItem("Principal", True))
        Else
            MiFiltro.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDEstructura", strIDEstructura))
        End If

        Dim drEstructura As DataRow
        Dim dtComponentes As DataTable

        Dim drComponente As DataRow
        Dim BP As New Cyrinex.Expertis.Business.Negocio.ArticuloEstructura
        Dim dtEstructura As DataTable = BP.Filter(MiFiltro)
        ' Nothing is painted when the article has no matching structure.
        If dtEstructura IsNot Nothing AndAlso dtEstructura.Rows.Count > 0 Then
            Dim DE As New DataEngine
            Dim BE As New Cyrinex.Expertis.Business.Negocio.Estructura()
            For Each drEstructura In dtEstructura.Rows
                ' The same filter object is reused, so it is cleared before each structure's
                ' component query.
                MiFiltro.Clear()
                If Length(drEstructura("IDEstructura")) > 0 Then

                    MiFiltro.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDArticulo", strIDArticuloPadre))
                    MiFiltro.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDEstructura", drEstructura("IDEstructura")))

                    dtComponentes = DE.Filter("vfrmMntoEstructuraConfigComponentesArticulo", MiFiltro)

                    If dtComponentes IsNot Nothing AndAlso dtComponentes.Rows.Count > 0 Then
                        For Each drComponente In dtComponentes.Rows
                            ' Every component of every matched structure is added under the same
                            ' oNode, so they all become siblings.
                            PintarNodoComponente(drComponente, TreeEstructura, oNode)
                        Next
                    End If
                End If
            Next

        End If
    End Sub

    Private Sub PintarNodoComponente(ByVal drEstructura As DataRow, ByVal TreeEstructura As TreeView, ByVal oNode As TreeNode)
        ' Rows without a component ID are skipped and add no node.
        If Not drEstructura Is Nothing AndAlso Length(drEstructura("IDComponente")) > 0 Then
            Dim NodeText As String
            ' If neither description column exists NodeText stays Nothing, which concatenates as
            ' an empty string below.
            If drEstructura.Table.Columns.Contains("DescComponente") Then
                NodeText = drEstructura("DescComponente") & String.Empty
            ElseIf drEstructura.Table.Columns.Contains("DescArticulo") Then
                NodeText = drEstructura("DescArticulo") & String.Empty
            End If

            Dim intNivel As Integer = 1

            ' Depth is the parent's Nivel plus one, e.g. a parent at level 2 gives 3; without a
            ' parent, or with a Tag of another type, it is 1.
            If Not IsNothing(oNode) AndAlso TypeOf oNode.Tag Is General.NodoEstructura Then
                intNivel = Nz(CType(oNode.Tag, General.NodoEstructura).Nivel, 1) + 1
            End If

            ' Text reads like "C1 -> Desc 4 UD 0": component, description, quantity, internal unit
            ' and waste.
            NodeText = drEstructura("IDComponente") & " -> " & NodeText & " " & drEstructura("Cantidad") & " " & drEstructura("IDUdInternaComponente") & " " & drEstructura("Merma")
            ' oNode is ByVal, so pointing it at the new node does not change the caller's
            ' reference.
            If oNode Is Nothing Then
                oNode = TreeEstructura.Nodes.Add(NodeText)
            Else
                oNode = oNode.Nodes.Add(NodeText)
            End If

            ' Later flags override earlier ones: a row marked both Compra and Fabrica gets
            ' ArticuloFabricacion, so the order is Fabrica, then Venta, then Compra, then plain
            ' Articulo.
            oNode.ImageIndex = General.IconIndex.Articulo
            If CBool(drEstructura("Compra")) Then
                oNode.ImageIndex = General.IconIndex.ArticuloCompra
            End If
            If CBool(drEstructura("Venta")) Then
                oNode.ImageIndex = General.IconIndex.ArticuloVenta
            End If
            If CBool(drEstructura("Fabrica")) Then
                oNode.ImageIndex = General.IconIndex.ArticuloFabricacion
            End If

            oNode.SelectedImageIndex = General.IconIndex.RegistroSeleccionado
            ' The chosen icon index is also stored as the node's TipoNodo.
            oNode.Tag = New General.NodoEstructura(drEstructura, oNode.ImageIndex, intNivel)
            ' A placeholder child gives components that have their own structure an expand marker
            ' in the TreeView.
            If CBool(drEstructura("TieneEstructura")) Then
                oNode.Nodes.Add("DePrueba")
            End If
        End If
    End Sub

#Region "Eventos Genericos"


    ''' <summary>
    ''' Picks Secuencia as the ordering column for the two named entities and OrdenAplicacion for
    ''' any other.
    ''' </summary>
    Public Sub Ordenar(ByVal dr As Janus.Windows.GridEX.GridEXRow, ByVal grid As Engine.UI.Grid)
        Dim txtOrden As Integer = 0
        Dim txtSecuencia As Integer = 1
        Dim strOrden As String = "OrdenAplicacion"
        If grid.EntityName = "CfgEstructuraAccion" Or grid.EntityName = "CfgRutaAccion" Then strOrden = "Secuencia"

    End Sub
#End Region

#Region "Funciones para la APP"

    ''' <summary>
    ''' The ID is trimmed first, and blank or whitespace-only IDs open no form; the form opens
    ''' filtered to that article.
    ''' </summary>
    Public Sub AbrirMntoArticulo(ByVal IDArticulo As String)
        IDArticulo = Trim(IDArticulo)
        If Length(IDArticulo) > 0 Then
            ExpertisApp.OpenForm(cnMNTO_ARTICULO, New Engine.StringFilterItem("IDArticulo", IDArticulo))
        End If
    End Sub
    ''' <summary>
    ''' Same trimming and blank check as AbrirMntoArticulo, but opens the configuration form key.
    ''' </summary>
    Public Sub AbrirMntoArticuloConfiguracion(ByVal IDArticulo As String)
        IDArticulo = Trim(IDArticulo)
        If Length(IDArticulo) > 0 Then
            ExpertisApp.OpenForm(cnMNTO_ARTICULO_CONFIG, New Engine.StringFilterItem("IDArticulo", IDArticulo))
        End If
    End Sub
    ''' <summary>
    ''' Opens the characteristic form filtered by the trimmed characteristic ID.
    ''' </summary>
    Public Sub AbrirMntoCaracteristica(ByVal IDCaracteristica As String)
        IDCaracteristica = Trim(IDCaracteristica)
        If Length(IDCaracteristica) > 0 Then
            ExpertisApp.OpenForm(cnMNTO_CARACTERISTICA, New Engine.StringFilterItem("IDCaracteristica", IDCaracteristica))
        End If
    End Sub

    ''' <summary>
    ''' Opens the formula form filtered by the trimmed formula ID.
    ''' </summary>
    Public Sub AbrirMntoFormula(ByVal IDFormula As String)
        IDFormula = Trim(IDFormula)
        If Length(IDFormula) > 0 Then
            ExpertisApp.OpenForm(cnMNTO_FORMULA, New Engine.StringFilterItem("IDFormula", IDFormula))
        End If
    End Sub


    ''' <summary>
    ''' The column's DropDown must be a GridEX for either cast to succeed; any TipoValor other than
    ''' the two cases leaves the column unchanged.
    ''' </summary>
    Public Sub CargarValoresCaracteristica(ByVal g As Engine.UI.Grid, ByVal ColumnName As String, ByVal IDCaracteristica As String, ByVal TipoValor As Business.BusinessEnum.enumTipoValor)
        Select Case TipoValor
            Case BusinessEnum.enumTipoValor.Enumerado
                Dim MiFiltro As New Engine.Filter
                MiFiltro.Add(New Engine.StringFilterItem("IDCaracteristica", IDCaracteristica))
                ' Enumerated characteristics bind their allowed value rows to the drop-down, and
                ' the editor becomes a drop-down list.
                Dim dt As DataTable = (New Negocio.CaracteristicaValor()).Filter(MiFiltro)
                CType(g.Columns(ColumnName).DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(dt, Nothing)
                g.Columns(ColumnName).EditType = Janus.Windows.GridEX.EditType.DropDownList
            Case BusinessEnum.enumTipoValor.NoEnumerado
                ' Non-enumerated characteristics unbind the drop-down and switch to free-text
                ' entry, so old values from a previous characteristic do not remain.
                CType(g.Columns(ColumnName).DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(Nothing, Nothing)
                g.Columns(ColumnName).EditType = Janus.Windows.GridEX.EditType.TextBox
        End Select
    End Sub

#End Region

End Module
