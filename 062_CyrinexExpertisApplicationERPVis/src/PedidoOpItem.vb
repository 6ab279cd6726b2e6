' A timeline item for an order line's operation. Its label is NPedido/Secuencia from the row. Its
' tooltip shows row fields, its dates and its lock state. Estado is held in a local field that
' starts at 0 rather than being read from the row.
Imports Cyrinex.Expertis.Business

Public Class PedidoOpItem
    Inherits MyItem
    Private mEstado As BusinessEnum.enumofEstado = 0

    Public Shared colIdPedido As String = "IdPedido"
    Public Shared colNPedido As String = "NPedido"
    Public Shared colIdLineaPedido As String = "IdLineaPedido"
    Public Shared colFechaEntrega As String = "FechaEntrega"

    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Text As String)
        MyBase.New(StartDate, EndDate, Text)
    End Sub
    Public Sub New(ByVal StartDate As Date, ByVal EndDate As Date, ByVal rwOP As DataRow)
        ' The label is built from rwOP before mRw is assigned. An item built from text alone has
        ' no row.
        Me.New(StartDate, EndDate, CStr(rwOP(colNPedido) & "/" & rwOP(OPItem.colSecuencia)))
        mRw = rwOP
    End Sub


    Public Overrides ReadOnly Property ToolTipText() As String
        Get
            Dim strTipToShow As String = String.Empty
            ' The final tooltip line stays empty unless the item is locked.
            If Me.Locked Then strTipToShow = "Locked"
            Return "Pedido : " & mRw(colNPedido) & vbNewLine & _
                "Linea Pedido : " & mRw(colIdLineaPedido) & "/" & mRw(OPItem.colSecuencia) & vbNewLine & _
                "Art : " & mRw(OPItem.colIDArticulo) & vbNewLine & _
                "Q. Fabricar : " & mRw(OPItem.colQFabricar) & vbNewLine & _
                "Inicio : " & Me.StartDate & vbNewLine & _
                "Fin : " & Me.EndDate & vbNewLine & _
                strTipToShow
        End Get
    End Property

    Public Overrides Property Estado() As BusinessEnum.enumofEstado
        Get
            Return mEstado
        End Get
        Set(ByVal Value As BusinessEnum.enumofEstado)
            mEstado = Value
        End Set
    End Property

End Class
