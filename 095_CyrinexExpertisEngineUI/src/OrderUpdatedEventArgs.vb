''' <summary>
''' Read-only event data for OrderSelector.OrderUpdated. It carries the tree node concerned, the
''' order value proposed for it and the role it plays in a swap (temporary, selected or replaced).
''' All three are fixed by the constructor.
''' </summary>
Public Class OrderUpdatedEventArgs
    Inherits System.EventArgs

    Private _Node As TreeNode
    Private _Order As Integer
    Private _UpdatedNode As OrderSelector.OrderUpdatedNode

    Public Sub New(ByVal node As TreeNode, ByVal order As Integer, ByVal updatedNode As OrderSelector.OrderUpdatedNode)
        Me._Node = node
        Me._Order = order
        Me._UpdatedNode = updatedNode
    End Sub

    Public ReadOnly Property Node() As TreeNode
        Get
            Return _Node
        End Get
    End Property

    Public ReadOnly Property Order() As Integer
        Get
            Return _Order
        End Get
    End Property

    Public ReadOnly Property UpdatedNode() As OrderSelector.OrderUpdatedNode
        Get
            Return _UpdatedNode
        End Get
    End Property

End Class
