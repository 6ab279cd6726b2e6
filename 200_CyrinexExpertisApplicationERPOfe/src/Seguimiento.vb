' Builds a document-tracking tree from a DataTable. In Compra and Venta modes each distinct pedido
' becomes a root node, with its albaranes beneath it and each albarán's facturas beneath that; in
' Proyectos mode each distinct obra is a single root node with no children. The caller sets
' DataSource and Type and then calls RefreshView, which rebuilds every node from scratch. Each
' node's Tag holds a ProgramInfo with a program alias, a key field and an ID, and double-clicking
' the selected node opens that program's form filtered to that ID. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class Seguimiento
    Inherits System.Windows.Forms.TreeView

    ''' <summary>
    ''' Only RefreshView reads this table, so assigning a new table leaves the shown nodes unchanged
    ''' until RefreshView runs.
    ''' </summary>
    Private mDataSource As DataTable
    Private mType As treeViewType
    ''' <summary>
    ''' RefreshView resets this flag to False, and nothing else in this class reads or sets it.
    ''' </summary>
    Private mNeedUpdate As Boolean

#Region " Componentes generados por el Diseñador "
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

    ''' <summary>
    ''' Travels in each node's Tag so that OnDoubleClick can open the matching form without looking
    ''' at the data again.
    ''' </summary>
    Private Class ProgramInfo

        Private mAlias As String
        Private mIDFieldKey As String
        Private mID As Integer

        Public Sub New(ByVal [Alias] As String, ByVal IDFieldKey As String, ByVal ID As Integer)
            Me.mAlias = [Alias]
            Me.mIDFieldKey = IDFieldKey
            Me.mID = ID
        End Sub

        ''' <summary>
        ''' Opens the form registered under the alias, filtered by IDFieldKey equal to the stored
        ''' ID. In Compra or Venta mode a node opens MPEDC/MALBC/MFACC or MPED/MALB/MFACTV,
        ''' depending on its level.
        ''' </summary>
        Public Sub OpendForm()
            ExpertisApp.OpenForm(Me.mAlias, New NumberFilterItem(Me.mIDFieldKey, Me.mID), Nothing, Nothing)
        End Sub

    End Class

    Public Property DataSource() As DataTable
        Get
            Return Me.mDataSource
        End Get
        Set(ByVal Value As DataTable)
            Me.mDataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to Venta, the enum's first member, so Venta aliases are used unless Type is set
    ''' before RefreshView.
    ''' </summary>
    Public Property Type() As treeViewType
        Get
            Return Me.mType
        End Get
        Set(ByVal Value As treeViewType)
            Me.mType = Value
        End Set
    End Property

    Public Property NeedUpdate() As Boolean
        Get
            Return Me.mNeedUpdate
        End Get
        Set(ByVal Value As Boolean)
            Me.mNeedUpdate = Value
        End Set
    End Property

    ''' <summary>
    ''' The existing nodes are cleared before the table is checked, so a Nothing or empty DataSource
    ''' leaves the tree empty rather than stale.
    ''' </summary>
    Public Sub RefreshView()

        Me.Nodes.Clear()

        Me.mNeedUpdate = False
        If Not Me.mDataSource Is Nothing AndAlso Me.mDataSource.Rows.Count > 0 Then

            ' ********************************************************************************************

            Dim CollectionNodeRoot As TreeNodeCollection

            Dim nodeRoot As TreeNode
            Dim node_Level_1 As TreeNode
            Dim node_Level_2 As TreeNode

            Dim ProgramName_Obra As String
            Dim ProgramName_Level1 As String
            Dim ProgramName_Level2 As String
            Dim ProgramName_Level3 As String

            Dim IDObra_NObra As String
            Dim IDPedido_NPedido As String
            Dim IDAlbar_NAlbaran As String
            Dim IDFac_NFactura As String
            Dim TextoDel As String

            Dim IDPedido As Integer
            Dim IDAlbaran As Integer
            Dim IDFactura As Integer
            Dim IDObra As Integer

            Dim DataViewObra As DataView
            Dim item As DataRowView
            Dim DataRowObra As DataRow


            Dim dataView As DataView
            Dim rowView As DataRowView
            Dim row As DataRow

            Dim DataView2 As DataView
            Dim rowView2 As DataRowView
            Dim row2 As DataRow

            Dim DataView3 As DataView
            Dim rowView3 As DataRowView
            Dim row3 As DataRow

            Dim filter As Filter


            CollectionNodeRoot = Me.Nodes

            ProgramName_Obra = String.Empty
            ProgramName_Level1 = String.Empty
            ProgramName_Level2 = String.Empty
            ProgramName_Level3 = String.Empty

            ' Only the aliases for the chosen mode are filled in, and the rest stay empty.
            ' Proyectos uses only ProgramName_Obra, and the other two modes never use it.
            Select Case mType

                Case treeViewType.Compra

                    ProgramName_Level1 = "MPEDC"
                    ProgramName_Level2 = "MALBC"
                    ProgramName_Level3 = "MFACC"

                Case treeViewType.Venta

                    ProgramName_Level1 = "MPED"
                    ProgramName_Level2 = "MALB"
                    ProgramName_Level3 = "MFACTV"

                Case treeViewType.Proyectos

                    ProgramName_Obra = "MGEO"

            End Select

            IDObra_NObra = "PROYECTO. Nº "
            IDPedido_NPedido = "PED. Nº "
            IDAlbar_NAlbaran = "ALB. Nº "
            IDFac_NFactura = "FAC. Nº "
            TextoDel = " del "

            ' A single Filter is reused for every sub-view, so each use clears it before adding
            ' its one condition.
            filter = New Filter

            If mType <> treeViewType.Proyectos Then

            ' Sorting by IDPedido places all rows of one pedido next to each other, which lets the
            ' loop find each new group by comparing against the previous ID. OriginalRows leaves
            ' out rows added since the last AcceptChanges.
            dataView = New DataView(Me.mDataSource, Nothing, "IDPedido", DataViewRowState.OriginalRows)
            For Each rowView In dataView

                row = rowView.Row

                ' IDPedido starts at 0 and keeps the last ID seen. For sorted IDs 5, 5, 7 this
                ' creates nodes for 5 and 7 only.
                If IDPedido <> row("IDPedido") Then

                    ' Grupo 1 de nodos (pedidos)
                    IDPedido = row("IDPedido")
                    nodeRoot = CollectionNodeRoot.Add(IDPedido_NPedido & row("NPedido") & _
                     TextoDel & Format(row("FechaPedido"), "dd/MM/yyyy"))
                    nodeRoot.ImageIndex = 0
                    nodeRoot.SelectedImageIndex = 0
                    nodeRoot.Tag = New ProgramInfo(ProgramName_Level1, "IDPedido", IDPedido)

                    ' ********************************************************************************************
                    ' ********************************************************************************************

                    ' Grupo 2 de nodos (albaranes)
                    IDAlbaran = 0

                    ' Without Clear, the previous condition would remain and be combined with the
                    ' new one.
                    filter.Clear()
                    filter.Add(New NumberFilterItem("IDPedido", IDPedido))

                    ' Restricts the view to this pedido's rows, sorted by IDAlbaran so that
                    ' repeated albaranes are consecutive. IDAlbaran was reset to 0 just before
                    ' this, so the first albarán of each pedido is detected.
                    DataView2 = New DataView(Me.mDataSource, filter.Compose(New AdoFilterComposer), "IDAlbaran", DataViewRowState.OriginalRows)
                    For Each rowView2 In DataView2

                        row2 = rowView2.Row

                        ' Rows whose IDAlbaran has zero Length add no child node. AndAlso keeps
                        ' the comparison from running on those values.
                        If Length(row2("IDAlbaran")) > 0 AndAlso _
                            IDAlbaran <> row2("IDAlbaran") Then

                            IDAlbaran = row2("IDAlbaran")
                            node_Level_1 = nodeRoot.Nodes.Add(IDAlbar_NAlbaran & row2("NAlbaran") & _
                                                        TextoDel & Format(row2("FechaAlbaran"), "dd/MM/yyyy"))
                            node_Level_1.ImageIndex = 1
                            node_Level_1.SelectedImageIndex = 1
                            node_Level_1.Tag = New ProgramInfo(ProgramName_Level2, "IDAlbaran", IDAlbaran)

                            ' ********************************************************************************************

                            ' Grupo 3 de nodos (facturas)
                            IDFactura = 0

                            ' The condition is on IDAlbaran alone, so the facturas come from every
                            ' row carrying this albarán, whatever its pedido.
                            filter.Clear()
                            filter.Add(New NumberFilterItem("IDAlbaran", IDAlbaran))

                            ' This is the same grouping as the albarán level, one level deeper.
                            ' IDFactura is reset per albarán, so two albaranes can each show the
                            ' same factura.
                            DataView3 = New DataView(Me.mDataSource, filter.Compose(New AdoFilterComposer), "IDFactura", DataViewRowState.OriginalRows)
                            For Each rowView3 In DataView3

                                row3 = rowView3.Row

                                ' Rows that have an albarán but an empty IDFactura produce no
                                ' factura node.
                                If Length(row3("IDFactura")) > 0 AndAlso _
                                    IDFactura <> row3("IDFactura") Then

                                    IDFactura = row3("IDFactura")
                                    node_Level_2 = node_Level_1.Nodes.Add(IDFac_NFactura & row3("NFactura") & _
                                                        TextoDel & Format(row3("FechaFactura"), "dd/MM/yyyy"))
                                    node_Level_2.ImageIndex = 2
                                    node_Level_2.SelectedImageIndex = 2
                                    node_Level_2.Tag = New ProgramInfo(ProgramName_Level3, "IDFactura", IDFactura)

                                End If

                            Next

                        End If

                    Next

                End If

            Next

            Else

                ' Projects get one root node per distinct IDObra, found by the same sorted,
                ' compare-with-previous method as pedidos.
                DataViewObra = New DataView(Me.mDataSource, Nothing, "IDObra", DataViewRowState.OriginalRows)
                For Each item In DataViewObra

                    DataRowObra = item.Row

                    If IDObra <> DataRowObra("IDObra") Then

                        IDObra = DataRowObra("IDObra")
                        nodeRoot = CollectionNodeRoot.Add(IDObra_NObra & DataRowObra("NObra") & _
                        TextoDel & Format(DataRowObra("FechaObra"), "dd/MM/yyyy"))
                        nodeRoot.ImageIndex = 0
                        nodeRoot.SelectedImageIndex = 0
                        nodeRoot.Tag = New ProgramInfo(ProgramName_Obra, "IDObra", IDObra)

                        ' ********************************************************************************************
                        ' ********************************************************************************************

                        filter.Clear()
                        filter.Add(New NumberFilterItem("IDObra", IDObra))

                    End If
                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Acts on the selected node. Every node built by RefreshView carries a ProgramInfo in its Tag,
    ''' so the form of the node's own level opens.
    ''' </summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        Dim Node As TreeNode

        Node = Me.SelectedNode
        If Not Node Is Nothing Then
            Dim ProgramInfo As ProgramInfo
            ' The Tag is assigned straight to ProgramInfo, so a node whose Tag holds some other
            ' type would fail here.
            ProgramInfo = Node.Tag

            If Not ProgramInfo Is Nothing Then ProgramInfo.OpendForm()

        End If
    End Sub

End Class

''' <summary>
''' Venta and Compra build the three-level pedido/albarán/factura tree with different form aliases.
''' Proyectos builds a flat list of obras.
''' </summary>
Public Enum treeViewType
    Venta
    Compra
    Proyectos
End Enum
