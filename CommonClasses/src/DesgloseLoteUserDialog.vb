''' <summary>
''' Dialog that shows the lots already recorded for a document line (the caller fills Grid.DataSource)
''' with the article, warehouse and document of the line (mArticulo, mAlmacen, mTextoDocumento and
''' mDocumento). While CanDelete, the lots selected can be deleted: they are deleted through the
''' business object of the lot rows (given by the dialog of each document, or named by the table's
''' TableName) and RecordsDeleted is raised, so the screen reloads its line. While ShowAllButtonVisible,
''' a button switches the grid to the lots in stock of the article in the warehouse and back.
''' </summary>
Public Class DesgloseLoteUserDialog

    Public Event RecordsDeleted(ByVal sender As Object, ByVal e As EventArgs)

    Public mArticulo As String
    Public mAlmacen As String
    Public mDocumento As String
    Public mTextoDocumento As String

    Private mShowAllButtonVisible As Boolean = True
    Private mCanDelete As Boolean = True
    Private mEntidad As BusinessHelper
    Private mNombreEntidad As String
    Private mVerPrecintas As Boolean = True
    Private mDatos As DataTable
    Private mMostrandoStock As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>The grid of the lots shown; the caller sets its DataSource to the line's lot rows.</summary>
    Public ReadOnly Property Grid() As Janus.Windows.GridEX.GridEX
        Get
            Return grdLotes
        End Get
    End Property

    ''' <summary>Whether the button that shows the lots in stock is offered.</summary>
    Public Property ShowAllButtonVisible() As Boolean
        Get
            Return mShowAllButtonVisible
        End Get
        Set(ByVal value As Boolean)
            mShowAllButtonVisible = value
            btnMostrarTodos.Visible = value
        End Set
    End Property

    ''' <summary>Whether the lots of the line can be deleted.</summary>
    Public Property CanDelete() As Boolean
        Get
            Return mCanDelete
        End Get
        Set(ByVal value As Boolean)
            mCanDelete = value
            btnEliminar.Visible = value
        End Set
    End Property

    ''' <summary>The business object that deletes the lot rows (set by the dialog of each document).</summary>
    Protected Property Entidad() As BusinessHelper
        Get
            Return mEntidad
        End Get
        Set(ByVal value As BusinessHelper)
            mEntidad = value
        End Set
    End Property

    ''' <summary>The entity of the lot rows, when no business object is given (else the table's TableName).</summary>
    Protected Property NombreEntidad() As String
        Get
            Return mNombreEntidad
        End Get
        Set(ByVal value As String)
            mNombreEntidad = value
        End Set
    End Property

    ''' <summary>Whether the seal columns (SeriePrecinta, NDesde, NHasta) of the rows are shown.</summary>
    Protected Property VerPrecintas() As Boolean
        Get
            Return mVerPrecintas
        End Get
        Set(ByVal value As Boolean)
            mVerPrecintas = value
        End Set
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        mDatos = TryCast(grdLotes.DataSource, DataTable)
        mMostrandoStock = False
        lblArticulo.Text = ExpertisApp.Traslate("Artículo") & ": " & mArticulo
        lblAlmacen.Text = ExpertisApp.Traslate("Almacén") & ": " & mAlmacen
        lblDocumento.Text = ExpertisApp.Traslate(mTextoDocumento & String.Empty) & mDocumento
        btnMostrarTodos.Visible = mShowAllButtonVisible
        btnEliminar.Visible = mCanDelete
        ConfigurarGrid()
    End Sub

    Private Sub ConfigurarGrid()
        grdLotes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        grdLotes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        grdLotes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        For Each col As Janus.Windows.GridEX.GridEXColumn In grdLotes.RootTable.Columns
            Dim clave As String = col.Key & String.Empty
            Select Case clave
                Case "Lote", "Ubicacion", "QInterna", "QInterna2", "Cantidad", "Cantidad2", "StockFisico", "StockFisico2", "FechaCaducidad", "IDArticulo"
                    col.Visible = True
                Case "SeriePrecinta", "NDesde", "NHasta"
                    col.Visible = mVerPrecintas
                Case Else
                    col.Visible = False
            End Select
        Next
        btnEliminar.Enabled = Not mMostrandoStock
        btnMostrarTodos.Text = ExpertisApp.Traslate(If(mMostrandoStock, "Ver lotes del documento", "Ver lotes en stock"))
    End Sub

    ''' <summary>The lot rows selected in the grid (the current one when none is selected).</summary>
    Private Function FilasSeleccionadas() As List(Of DataRow)
        Dim filas As New List(Of DataRow)
        For Each item As Janus.Windows.GridEX.GridEXSelectedItem In grdLotes.SelectedItems
            Dim vista As DataRowView = TryCast(item.GetRow().DataRow, DataRowView)
            If vista IsNot Nothing AndAlso Not filas.Contains(vista.Row) Then filas.Add(vista.Row)
        Next
        If filas.Count = 0 Then
            Dim actual As Janus.Windows.GridEX.GridEXRow = grdLotes.GetRow()
            If actual IsNot Nothing AndAlso actual.RowType = Janus.Windows.GridEX.RowType.Record Then
                Dim vista As DataRowView = TryCast(actual.DataRow, DataRowView)
                If vista IsNot Nothing Then filas.Add(vista.Row)
            End If
        End If
        Return filas
    End Function

    Private Function ObjetoBorrado() As BusinessHelper
        If mEntidad IsNot Nothing Then Return mEntidad
        Dim nombre As String = If(String.IsNullOrEmpty(mNombreEntidad), mDatos.TableName, mNombreEntidad)
        Return BusinessHelper.CreateBusinessObject(nombre)
    End Function

    Private Sub btnEliminar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEliminar.Click
        If mDatos Is Nothing OrElse mMostrandoStock Then Return
        Dim filas As List(Of DataRow) = FilasSeleccionadas()
        If filas.Count = 0 Then
            ExpertisApp.GenerateMessage("No hay lotes seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        If ExpertisApp.GenerateMessage("¿Desea eliminar los | lotes seleccionados?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, filas.Count) <> System.Windows.Forms.DialogResult.Yes Then Return

        Try
            Dim borrar As DataTable = mDatos.Clone()
            For Each fila As DataRow In filas
                borrar.ImportRow(fila)
            Next
            borrar.AcceptChanges()
            ObjetoBorrado().Delete(borrar)
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try
        For Each fila As DataRow In filas
            fila.Delete()
        Next
        mDatos.AcceptChanges()
        grdLotes.Refetch()
        RaiseEvent RecordsDeleted(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Switches between the lots of the document and the lots in stock of the article in the warehouse.</summary>
    Private Sub btnMostrarTodos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMostrarTodos.Click
        If mMostrandoStock Then
            mMostrandoStock = False
            grdLotes.DataSource = mDatos
        Else
            Dim f As New Filter
            f.Add(New StringFilterItem("IDArticulo", mArticulo & String.Empty))
            f.Add(New StringFilterItem("IDAlmacen", mAlmacen & String.Empty))
            mMostrandoStock = True
            Dim motor As New DataEngine
            grdLotes.DataSource = motor.Filter(CommonClasses.Lote.cnTablaLotes, f, Nothing, "FechaCaducidad, Lote, Ubicacion")
        End If
        grdLotes.RetrieveStructure()
        ConfigurarGrid()
    End Sub

End Class

''' <summary>The lots recorded for a line of a sales delivery note (AlbaranVentaLote).</summary>
Public Class AlbaranVentaLoteUserDialog
    Inherits DesgloseLoteUserDialog

    Public Sub New()
        MyBase.New()
        Me.Entidad = New Business.Negocio.AlbaranVentaLote
        Me.Text = "Lotes del albarán de venta"
    End Sub
End Class

''' <summary>The lots recorded for a line of a purchase delivery note (AlbaranCompraLote).</summary>
Public Class AlbaranCompraLoteUserDialog
    Inherits DesgloseLoteUserDialog

    Public Sub New()
        MyBase.New()
        Me.Entidad = New Business.Negocio.AlbaranCompraLote
        Me.Text = "Lotes del albarán de compra"
    End Sub
End Class

''' <summary>The lots recorded for a material of a grouped work report (entity ObraParteAgrupadoMaterialLote).</summary>
Public Class ParteAgrupadoLoteUserDialog
    Inherits DesgloseLoteUserDialog

    Public Sub New()
        MyBase.New()
        Me.NombreEntidad = "ObraParteAgrupadoMaterialLote"
        Me.Text = "Lotes del parte agrupado"
    End Sub
End Class

''' <summary>
''' The lots recorded for a material of a winery operation; entidad is the business object of those
''' lot rows (plan or real operation), verPrecintas shows their seal columns.
''' </summary>
Public Class OperacionVinoMaterialLoteUserDialog
    Inherits DesgloseLoteUserDialog

    Public Sub New(ByVal verPrecintas As Boolean, ByVal entidad As BusinessHelper)
        MyBase.New()
        Me.VerPrecintas = verPrecintas
        Me.Entidad = entidad
        Me.Text = "Lotes de la operación"
    End Sub
End Class
