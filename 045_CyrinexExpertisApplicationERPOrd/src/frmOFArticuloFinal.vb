''' <summary>
''' Shows the final manufacturing orders that a parent order was broken into, as a flat list of tree
''' nodes, and lets the user pick one to open. The caller fills OrdenPadre and OrdenesFinales before
''' showing the form. Loading writes the first parent row's NOrden into the prompt and adds one node
''' per final-order row, keeping its IDOrden in the node's Tag. Open copies the chosen Tag into
''' SelectedValue and returns OK, while the other button returns Cancel.
''' </summary>
Public Class frmOFArticuloFinal
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' The same image-list index is used for both the normal and the selected state of every node.
    ''' </summary>
    Const IDIMAGE = 0

#Region " Constructores "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Propiedades"

    Private mOrdenPadre As DataTable
    Public Property OrdenPadre() As DataTable
        Get
            Return mOrdenPadre
        End Get
        Set(ByVal Value As DataTable)
            mOrdenPadre = Value
        End Set
    End Property

    Private mOrdenesFinales As DataTable
    Public Property OrdenesFinales() As DataTable
        Get
            Return mOrdenesFinales
        End Get
        Set(ByVal Value As DataTable)
            mOrdenesFinales = Value
        End Set
    End Property

    Private mSelectedValue As Integer
    Public ReadOnly Property SelectedValue() As Integer
        Get
            Return mSelectedValue
        End Get
    End Property
#End Region

#Region " Métodos privados "

    Private Sub FrmOFArticuloFinal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nodo As System.Windows.Forms.TreeNode
        Dim dr As DataRow
        ' Nothing is shown unless the parent table has a row. An empty final-order table leaves
        ' only the prompt.
        If Not (Me.mOrdenPadre Is Nothing) AndAlso Me.mOrdenPadre.Rows.Count > 0 Then
            Me.LblPrompt.Text = "La órden de fabricación Nº " & Me.mOrdenPadre.Rows(0)("NOrden") & " se ha descompuesto en las siguientes órdenes finales:"

            'Crear el arbol
            If Not (Me.mOrdenesFinales Is Nothing) AndAlso Me.mOrdenesFinales.Rows.Count > 0 Then

                For Each dr In Me.mOrdenesFinales.Rows
                    nodo = New System.Windows.Forms.TreeNode
                    ' For example, NOrden 1234 and QFabricar 5 give the text "1234 - A fabricar
                    ' 5".
                    nodo.Text = dr("NOrden") & " - A fabricar " & dr("QFabricar")
                    nodo.ImageIndex = IDIMAGE
                    nodo.SelectedImageIndex = IDIMAGE
                    nodo.Tag = dr("IDOrden")
                    Me.tvwOF.Nodes.Add(nodo)
                Next
            End If
        End If
    End Sub

    Private Sub CmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOpen.Click
        'Abre la orden seleccionada
        If Not Me.tvwOF.SelectedNode Is Nothing AndAlso IsNumeric(Me.tvwOF.SelectedNode.Tag) Then
            ' SelectedValue is set only here, so the caller should read it only after an OK
            ' result.
            mSelectedValue = Me.tvwOF.SelectedNode.Tag
            Me.DialogResult = DialogResult.OK
        End If
        ' The form closes even with no node selected or a non-numeric Tag, and in that case no OK
        ' result is set.
        Me.Close()
    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        'Cierra
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
