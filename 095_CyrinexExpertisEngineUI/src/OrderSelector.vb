Imports Cyrinex.Expertis.Engine.EntityFields
Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel

''' <summary>
''' Up/Down buttons that swap TreeViewControl.SelectedNode with its nearest sibling and report
''' each new Order through OrderUpdated. Every node involved needs a BaseNodeInfo in Tag.
''' </summary>
Public Class OrderSelector
    Inherits System.Windows.Forms.UserControl

#Region "Enumerados y tipos publicos "

    Public Enum ObjectType
        Report
        Program
        DataBase
        User
        Role
        Profile
        Area
        Group
        SubMenu
        Machine
        Entity
    End Enum
    Public Enum OrderAction
        [Up]
        [Down]
    End Enum
    Public Enum OrderUpdatedNode
        TemporalNode
        SelectedNode
        ReplacedNode
    End Enum
    ''' <summary>
    ''' Expected in every node's Tag. Order is the value swapped between the two nodes.
    ''' </summary>
    Public Class BaseNodeInfo
        Public ObjectID As System.Guid
        Public ObjType As Integer
        Public Order As Integer
    End Class

#End Region

#Region " Miembros "
    ''' <summary>
    ''' WithEvents means assigning a new tree moves the AfterSelect handling to that tree.
    ''' </summary>
    Private WithEvents mTreeViewControl As TreeView

#End Region

#Region " Eventos "

    Public Event OrderUpdated(ByVal sender As Object, ByVal e As OrderUpdatedEventArgs)

#End Region

#Region "Construtor "

    'ATENCION!. El comportamiento de este control asume que las carpetas son solo ordenables
    'entre si, y los elementos son ordenables solo entre si.

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "  Funciones privadas "

    ''' <summary>
    ''' Relies on the matching button being enabled only when HaveDown or HaveUp found a
    ''' sibling. The search loops have no Nothing check.
    ''' </summary>
    Private Sub SetOrder(ByVal order As OrderAction)
        Dim fin As Boolean
        Dim tmpNodeInterchange As TreeNode
        Dim parentNode As TreeNode
        Dim orderInterchangeValue1 As Integer
        Dim orderInterchangeValue2 As Integer

        Select Case order
            Case OrderAction.Down
                ' Skips the selected node's expanded descendants and stops at the next visible
                ' node with the same parent, which is its next sibling.
                tmpNodeInterchange = mTreeViewControl.SelectedNode.NextVisibleNode
                'busco el siguiente nodo con el mismo padre
                Do While fin = False
                    If tmpNodeInterchange.Parent Is mTreeViewControl.SelectedNode.Parent Then
                        fin = True
                    Else
                        tmpNodeInterchange = tmpNodeInterchange.NextVisibleNode
                    End If
                Loop
                'si el padre no tienes padre
                If tmpNodeInterchange.Parent Is Nothing Then
                    'debo modificar (mover) las raices
                    mTreeViewControl.Nodes.Remove(tmpNodeInterchange)
                    ' Reinserting the sibling at the selected node's index swaps them.
                    ' Example: selected at 2 and sibling at 3; the sibling goes to 2 and the
                    ' selected node becomes 3.
                    mTreeViewControl.Nodes.Insert(mTreeViewControl.SelectedNode.Index, tmpNodeInterchange)
                Else
                    'hay que modificar un nodo hijo
                    parentNode = tmpNodeInterchange.Parent
                    mTreeViewControl.Nodes.Remove(tmpNodeInterchange)
                    parentNode.Nodes.Insert(mTreeViewControl.SelectedNode.Index, tmpNodeInterchange)
                End If
                'enviar un evento indicando los nodos a cambiar
                'y el orden que se quiere en cada uno 

                'cambio el tmpNodeInterchange
                orderInterchangeValue1 = CType(tmpNodeInterchange.Tag, BaseNodeInfo).Order
                ' Three events in order: Temporal, Selected, Replaced. Example: selected Order
                ' 5 and sibling 6 give (sibling, 5), (selected, 6), (sibling, 5). Each Tag is
                ' updated only after its event, so handlers still read the old Order.
                onOrderUpdated(New OrderUpdatedEventArgs(tmpNodeInterchange, CType(tmpNodeInterchange.Tag, BaseNodeInfo).Order - 1, OrderUpdatedNode.TemporalNode))

                'cambio el selected
                orderInterchangeValue2 = CType(mTreeViewControl.SelectedNode.Tag, BaseNodeInfo).Order
                onOrderUpdated(New OrderUpdatedEventArgs(mTreeViewControl.SelectedNode, orderInterchangeValue1, OrderUpdatedNode.SelectedNode))
                CType(mTreeViewControl.SelectedNode.Tag, BaseNodeInfo).Order = orderInterchangeValue1

                'cambio el tmpNodeInterchange
                onOrderUpdated(New OrderUpdatedEventArgs(tmpNodeInterchange, orderInterchangeValue2, OrderUpdatedNode.ReplacedNode))
                CType(tmpNodeInterchange.Tag, BaseNodeInfo).Order = orderInterchangeValue2


                ' After moving down there is always a sibling above, so Up is enabled
                ' outright.
                uibDown.Enabled = HaveDown()
                uibUp.Enabled = True
            Case OrderAction.Up
                tmpNodeInterchange = mTreeViewControl.SelectedNode.PrevVisibleNode
                'busco el siguiente nodo con el mismo padre
                Do While fin = False
                    If tmpNodeInterchange.Parent Is mTreeViewControl.SelectedNode.Parent Then
                        fin = True
                    Else
                        tmpNodeInterchange = tmpNodeInterchange.PrevVisibleNode
                    End If
                Loop
                'si el padre no tienes padre
                If tmpNodeInterchange.Parent Is Nothing Then
                    'debo modificar (mover) las raices
                    mTreeViewControl.Nodes.Remove(tmpNodeInterchange)
                    mTreeViewControl.Nodes.Insert(mTreeViewControl.SelectedNode.Index + 1, tmpNodeInterchange)
                Else
                    'hay que modificar un nodo hijo
                    parentNode = tmpNodeInterchange.Parent
                    mTreeViewControl.Nodes.Remove(tmpNodeInterchange)
                    parentNode.Nodes.Insert(mTreeViewControl.SelectedNode.Index + 1, tmpNodeInterchange)
                End If
                'enviar un evento indicando los nodos a cambiar
                'y el orden que se quiere en cada uno 

                'cambio el tmpNodeInterchange
                orderInterchangeValue1 = CType(tmpNodeInterchange.Tag, BaseNodeInfo).Order
                ' Same sequence mirrored. Example: selected Order 5 and previous sibling 4
                ' give (sibling, 5), (selected, 4), (sibling, 5).
                onOrderUpdated(New OrderUpdatedEventArgs(tmpNodeInterchange, CType(tmpNodeInterchange.Tag, BaseNodeInfo).Order + 1, OrderUpdatedNode.TemporalNode))

                'cambio el selected
                orderInterchangeValue2 = CType(mTreeViewControl.SelectedNode.Tag, BaseNodeInfo).Order
                onOrderUpdated(New OrderUpdatedEventArgs(mTreeViewControl.SelectedNode, orderInterchangeValue1, OrderUpdatedNode.SelectedNode))
                CType(mTreeViewControl.SelectedNode.Tag, BaseNodeInfo).Order = orderInterchangeValue1

                'cambio el tmpNodeInterchange
                onOrderUpdated(New OrderUpdatedEventArgs(tmpNodeInterchange, orderInterchangeValue2, OrderUpdatedNode.ReplacedNode))
                CType(tmpNodeInterchange.Tag, BaseNodeInfo).Order = orderInterchangeValue2

                uibUp.Enabled = HaveUp()
                uibDown.Enabled = True
        End Select
        ' Returns focus from the clicked button to the tree.
        mTreeViewControl.Focus()
    End Sub

    ''' <summary>
    ''' True when a visible node with the same parent precedes the selection. Reaching the top
    ''' (Nothing) means there is none.
    ''' </summary>
    Private Function HaveUp() As Boolean
        'primero averiguo si hacia arriba existe un nodo de igual tipo que el seleccionado
        Dim fin As Boolean
        Dim tmpNode As TreeNode
        tmpNode = mTreeViewControl.SelectedNode.PrevVisibleNode
        Do While fin = False
            If tmpNode Is Nothing OrElse tmpNode.Parent Is mTreeViewControl.SelectedNode.Parent Then
                fin = True
            Else
                tmpNode = tmpNode.PrevVisibleNode
            End If
        Loop
        If tmpNode Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' True when both Tags hold the same ObjType. Both Tags must be BaseNodeInfo.
    ''' </summary>
    Private Function CompareNodeType(ByVal node1 As TreeNode, ByVal node2 As TreeNode) As Boolean
        'ATENCION!!! 
        'Retorna true si la comparación es exitosa es decir, si ambos nodos
        'son del mismo tipo, de lo contrario retorna false
        Return CType(node1.Tag, BaseNodeInfo).ObjType = CType(node2.Tag, BaseNodeInfo).ObjType
    End Function

    ''' <summary>
    ''' Mirror of HaveUp, searching forward for a following sibling.
    ''' </summary>
    Private Function HaveDown() As Boolean
        Dim fin As Boolean
        Dim tmpNode As TreeNode
        tmpNode = mTreeViewControl.SelectedNode.NextVisibleNode
        Do While fin = False
            If tmpNode Is Nothing OrElse tmpNode.Parent Is mTreeViewControl.SelectedNode.Parent Then
                fin = True
            Else
                tmpNode = tmpNode.NextVisibleNode
            End If
        Loop
        If tmpNode Is Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Button states are refreshed only when this tree raises AfterSelect.
    ''' </summary>
    Public Property TreeViewControl() As TreeView
        Get
            Return mTreeViewControl
        End Get
        Set(ByVal tree As TreeView)
            mTreeViewControl = tree
        End Set
    End Property

#End Region

#Region " Controladores de eventos "

    Private Sub uibDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uibDown.Click
        SetOrder(OrderAction.Down)
    End Sub

    Private Sub uibUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uibUp.Click
        SetOrder(OrderAction.Up)
    End Sub

    Private Sub mTreeViewControl_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles mTreeViewControl.AfterSelect
        uibDown.Enabled = HaveDown()
        uibUp.Enabled = HaveUp()
    End Sub

#End Region

#Region "Metodos "

    ''' <summary>
    ''' Handlers run synchronously, before SetOrder writes the new Order into the Tag.
    ''' </summary>
    Protected Sub onOrderUpdated(ByVal e As OrderUpdatedEventArgs)
        RaiseEvent OrderUpdated(Me, e)
    End Sub

#End Region

End Class
