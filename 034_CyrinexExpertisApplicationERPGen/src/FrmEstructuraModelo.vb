' Shows the page structure of a file model as a tree so the user can pick one page, much like a
' modal dialog. The caller must set IDModelo before the form loads, because Load reads it to build
' the tree. LoadEstructura then reads the model's detail rows, takes the first one as the root,
' and hands each child row to BuscarCrearHijos. BuscarCrearHijos nests the rest by matching each
' row's PaginaPadre against a parent's Pagina. Each node's Tag holds its Pagina, and an OK result
' copies that Tag into the value that IDPagina returns. Option Compare Text makes string
' comparisons in this class case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Ficheros.Enumerados

Public Class FrmEstructuraModelo


#Region " Windows Form Designer generated code "

    Private MStrModelo As String
    Private MStrPagina As String

#End Region

#Region " Propiedades "

    ''' <summary>
    ''' Must be set before the form is shown, since Load uses it for the title and the query filter.
    ''' </summary>
    Public WriteOnly Property IDModelo() As String
        Set(ByVal Value As String)
            MStrModelo = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the Tag of the node accepted by double-click or the Accept button, and stays unset if
    ''' the dialog is cancelled.
    ''' </summary>
    Public ReadOnly Property IDPagina() As String
        Get
            IDPagina = MStrPagina
        End Get
    End Property

#End Region

#Region " Métodos "
    ''' <summary>
    ''' Only the first row of the result, ordered by Numero, becomes the root. Other rows appear
    ''' only if they are linked to it through a chain of PaginaPadre values.
    ''' </summary>
    Private Sub LoadEstructura()
        ' Appends to the existing caption, so each call adds the model id again.
        Me.Text &= MStrModelo
        Dim Dt As DataTable

        Dim Ftr As New Filter
        Ftr.Add("IDTipoFichero", FilterOperator.Equal, MStrModelo)
        Ftr.Add("PaginaActiva", FilterOperator.Equal, True)
        Ftr.Add("Tipo", CType(5, FilterOperator), enumTbTipoDeclaracion.Cabecera)

        Dt = New Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle().Filter(Ftr, "Numero", Nothing)



        ' With no rows the tree stays empty and nothing is selected.
        If Dt IsNot Nothing _
        AndAlso Dt.Rows.Count > 0 Then

            Dim DrSelec As DataRow
            DrSelec = Dt.Rows(0)
            Dim NodoPadre As New TreeNode
            NodoPadre.Text = DrSelec("Pagina") & " - " & DrSelec("NombreCampo")
            NodoPadre.Tag = DrSelec("Pagina")
            TreeEstructura.Nodes.Add(NodoPadre)

            ' busco los hijos
            Dim DrHijos As DataRow
            ' Children of the root are the rows whose PaginaPadre text equals the root's Pagina.
            ' For example, a root page 1 picks up every row with PaginaPadre '1'.
            Dim DrHijo As DataRow() = Dt.Select("PaginaPadre = '" & DrSelec("Pagina") & "'")
            For Each DrHijos In DrHijo
                BuscarCrearHijos(DrHijos("Pagina"), NodoPadre, Dt, DrHijos)
            Next

            TreeEstructura.ExpandAll()
            ' Selecting the root raises AfterSelect, which sets the initial enabled state of the
            ' Accept button.
            TreeEstructura.SelectedNode = TreeEstructura.Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' Adds a node for DrReg under Nodo, styled by its Tipo, then recurses for every row whose
    ''' PaginaPadre equals StrPadre. Both callers pass DrReg's own Pagina as StrPadre, so
    ''' grandchildren nest under the node just created.
    ''' </summary>
    Private Sub BuscarCrearHijos(ByVal StrPadre As String, ByVal Nodo As TreeNode, ByVal DtDatos As DataTable, ByVal DrReg As DataRow)
        Dim NodoHijo As New TreeNode
        Dim DrHijos As DataRow
        Dim DrHijo As DataRow()
        NodoHijo.Text = DrReg("Pagina") & " - " & DrReg("NombreCampo")
        NodoHijo.Tag = DrReg("Pagina")
        Dim StrPadreHijos As String = String.Empty
        ' A Tipo not listed here gets no colour, no image and no type line in its tooltip.
        Select Case CInt(DrReg("Tipo"))
            Case enumConfiguracionTipoDeclaracion.EncabezadoXML
                NodoHijo.BackColor = Color.LightBlue
                NodoHijo.ImageIndex = 2 '"navigate_right2.ico"
                StrPadreHijos = "Tipo: EncabezadoXML"
            Case enumConfiguracionTipoDeclaracion.SubBucleFichero, enumConfiguracionTipoDeclaracion.Bucle
                NodoHijo.BackColor = Color.LightBlue
                NodoHijo.ImageIndex = 6 '"refresh.ico"
                StrPadreHijos = "Tipo: Bucle"
                StrPadreHijos &= vbCrLf & "ID: " & DrReg("ID")
                StrPadreHijos &= vbCrLf & "IDSub: " & DrReg("IDSub")
            Case enumConfiguracionTipoDeclaracion.BucleFichero, enumConfiguracionTipoDeclaracion.SubBucleFicheroMedioRegistro
                NodoHijo.BackColor = Color.LightBlue
                NodoHijo.ImageIndex = 7 '"replace2.ico"
                StrPadreHijos = "Tipo: SubBucle"
                StrPadreHijos &= vbCrLf & "ID: " & DrReg("ID")
                StrPadreHijos &= vbCrLf & "IDSub: " & DrReg("IDSub")
            Case enumConfiguracionTipoDeclaracion.Definicion
                StrPadreHijos = "Tipo: Definicion"
            Case enumConfiguracionTipoDeclaracion.DatosTablas
                StrPadreHijos = "Tipo: Datos Tabla General"
            Case enumConfiguracionTipoDeclaracion.Texto
                StrPadreHijos = "Tipo: Texto"
        End Select
        ' The expression line is added only when the field has content, so nodes without one keep
        ' a shorter tooltip.
        If [Global].Length(DrReg("Expresion")) > 0 Then
            StrPadreHijos &= vbCrLf & "Expresión: " & DrReg("Expresion")
        End If

        NodoHijo.ToolTipText = StrPadreHijos
        Nodo.Nodes.Add(NodoHijo)
        DrHijo = DtDatos.Select("PaginaPadre = '" & StrPadre & "'")
        If DrHijo.Length > 0 Then
            For Each DrHijos In DrHijo
                BuscarCrearHijos(DrHijos("Pagina"), NodoHijo, DtDatos, DrHijos)
            Next
        End If
    End Sub

#End Region


#Region "Eventos Formulario"
    ''' <summary>
    ''' Activated fires each time the form regains focus, so the window is maximized again every
    ''' time.
    ''' </summary>
    Private Sub FrmEstructuraModelo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        MyBase.MaximizeBox = True
        MyBase.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub FrmEstructuraModelo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEstructura()
    End Sub

    Private Sub TreeEstructura_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeEstructura.DoubleClick
        ' A node whose Tag is 0 cannot be chosen by double-click.
        If TreeEstructura.SelectedNode IsNot Nothing AndAlso TreeEstructura.SelectedNode.Tag <> 0 Then
            MStrPagina = CStr(TreeEstructura.SelectedNode.Tag)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub TreeEstructura_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeEstructura.AfterSelect
        ' Accept is enabled only for nodes whose Tag is not 0, matching the double-click rule.
        BtnAceptar.Enabled = IIf(e.Node.Tag <> 0, True, False)
    End Sub

    Private Sub BtnExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExpandir.Click
        TreeEstructura.ExpandAll()
    End Sub
    ''' <summary>
    ''' After collapsing everything, the root is expanded again so the first level stays visible.
    ''' </summary>
    Private Sub BtnContraer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnContraer.Click
        TreeEstructura.CollapseAll()
        If TreeEstructura.Nodes.Count > 0 Then
            TreeEstructura.Nodes(0).Expand()
        End If
    End Sub

    ''' <summary>
    ''' No zero check is made here. The button's enabled state, set in AfterSelect, is what keeps
    ''' Tag 0 nodes out.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Not TreeEstructura.SelectedNode Is Nothing Then
            MStrPagina = CStr(TreeEstructura.SelectedNode.Tag)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Cancel leaves MStrPagina unchanged.
    ''' </summary>
    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
