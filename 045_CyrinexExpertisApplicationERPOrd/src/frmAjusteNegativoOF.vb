' Records a negative adjustment against a manufacturing order. The caller sets the write-only
' properties (order, article, warehouse, lot, location, manufactured quantity, lot flag) before
' the form loads. On load the grid gets the order's materials not yet discounted, and the two
' combos get the manual exit and entry movement types. Validating a negative quantity recalculates
' each material's QDescontar and rebuilds the component lot entries. Accept checks the inputs,
' copies the rows that must be discounted, calls BdgOperacion.AjusteNegativoOF, and reports either
' the errors or the stock update detail.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Shared
Imports Cyrinex.Expertis.Engine.UI

Public Class frmAjusteNegativoOF
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The component lot dialog reads straight from the grid: each row's article comes from
        ' IDComponente and its quantity from QDescontar. Its movements are entries.
        Me.mLotesComponente = New LoteStockableUserDialog
        Me.mLotesComponente.MostrarDesglosePrecintas = True
        Me.mLotesComponente.DataSchema.IDArticulo = "IDComponente"
        Me.mLotesComponente.DataSchema.Cantidad = "QDescontar"
        Me.mLotesComponente.DataSource = Me.grid
        Me.mLotesComponente.ClaseMovimiento = ClaseMovimiento.Entrada
    End Sub


#End Region

#Region "Propiedades"

    Private mIDOrden As Integer
    Public WriteOnly Property IDOrden() As Integer
        Set(ByVal Value As Integer)
            Me.mIDOrden = Value
        End Set

    End Property

    Private mNOrden As String
    Public WriteOnly Property NOrden() As String
        Set(ByVal Value As String)
            Me.mNOrden = Value
        End Set

    End Property

    Private mQFabricada As Double
    Public WriteOnly Property QFabricada() As Double
        Set(ByVal Value As Double)
            Me.mQFabricada = Value
        End Set
    End Property

    Public WriteOnly Property IDArticulo() As String
        Set(ByVal Value As String)
            txtIDArticulo.Text = Value
        End Set

    End Property

    Public WriteOnly Property IDAlmacen() As String
        Set(ByVal Value As String)
            txtIDAlmacen.Text = Value
        End Set

    End Property

    Public WriteOnly Property Lote() As String
        Set(ByVal Value As String)
            txtLote.Text = Value
        End Set

    End Property

    Public WriteOnly Property IDUbicacion() As String
        Set(ByVal Value As String)
            txtIDUbicacion.Text = Value
        End Set

    End Property

    ''' <summary>
    ''' Set through CInt of a Boolean, so True is stored as -1 and False as 0. LoteArticulo only
    ''' tests for nonzero.
    ''' </summary>
    Private mGestionStockPorLotes As Integer
    Public WriteOnly Property GestionStockPorLotes() As Boolean
        Set(ByVal Value As Boolean)
            mGestionStockPorLotes = CInt(Value)
        End Set
    End Property

    Private mLoteArticulo As Lote
    Private WithEvents mLotesComponente As LoteStockableUserDialog
#End Region

    Private Sub frmAjusteNegativoOF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared on load so the first negative quantity builds a new Lote for the manufactured
        ' article.
        mLoteArticulo = Nothing

        Me.mLotesComponente.LoteCollection.Clear()
        Me.cbxFecha.Value = System.DateTime.Today

        LoadGrid()
        LoadTiposMovimiento()
    End Sub

    Private Sub LoadGrid()
        Dim be As New DataEngine

        ' The grid's DataSource is a DataTable. ActualizarQDescontar and cmbAceptar_Click both
        ' cast it back to one.
        Me.grid.DataSource = be.Filter("vFrmOrdenFabricacionListaMaterialesNoDescontados", New NumberFilterItem("IDOrden", mIDOrden))

    End Sub

    Private Sub LoadTiposMovimiento()
        Dim flTMov As New Filter
        flTMov.Add(New BooleanFilterItem("Manual", True))
        flTMov.Add(New NumberFilterItem("ClaseMovimiento", ClaseMovimiento.Salida))
        Dim be As New DataEngine
        Me.cboTipoMovimientoSalida.DataSource = be.Filter("tbMaestroTipoMovimiento", flTMov)

        flTMov.Clear()
        flTMov.Add(New BooleanFilterItem("Manual", True))
        flTMov.Add(New NumberFilterItem("ClaseMovimiento", ClaseMovimiento.Entrada))
        Me.cboTipoMovimientoEntrada.DataSource = be.Filter("tbMaestroTipoMovimiento", flTMov)
    End Sub

    Private Sub ntxCantidad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ntxCantidad.Validating
        ' Only a negative quantity drives the recalculation. Zero or a positive value is rejected
        ' below.
        If Me.ntxCantidad.Value < 0 Then
            Me.LoteArticulo()
            If Me.grid.RecordCount > 0 Then
                ActualizarQDescontar()
                Me.grid.Refresh()
            End If
        Else
            ExpertisApp.GenerateMessage("Introduzca una Cantidad Negativa.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ntxCantidad.Value = 0
            ' The value goes back to 0 and is marked unmodified. e.Cancel keeps focus in the field
            ' until a valid value is typed.
            Me.ntxCantidad.Modified = False
            e.Cancel = True
        End If
    End Sub

    Private Sub LoteArticulo()
        ' The Lote is built once per load and reuses the order id and number. Later validations
        ' only update its Cantidad.
        If Not Me.mGestionStockPorLotes = 0 Then
            If Me.mLoteArticulo Is Nothing Then
                Me.mLoteArticulo = New Lote(Me.txtIDArticulo.Text, Me.txtIDAlmacen.Text)
                Me.mLoteArticulo.TipoMovimiento = enumTipoMovimiento.Salida
                Me.mLoteArticulo.IDDocumento = Me.mIDOrden
                Me.mLoteArticulo.Documento = Me.mNOrden
            End If

            Me.mLoteArticulo.Cantidad = Me.ntxCantidad.Value
        End If
    End Sub

    Private Sub ActualizarQDescontar()
        If Me.grid.RecordCount > 0 Then
            ' The collection is emptied so entries built for an earlier quantity do not survive
            ' the recalculation.
            Me.mLotesComponente.LoteCollection.Clear()

            Dim dt As DataTable = CType(Me.grid.DataSource, DataTable)

            Dim drMaterial As DataRow
            For Each drMaterial In dt.Rows
                ' The scrap percentage raises the per-unit quantity. For example, Cantidad 2,
                ' quantity -5 and Merma 10 give 2 × -5 × 1.1 = -11, so QDescontar keeps the sign
                ' of the entered quantity.
                drMaterial.Item("QDescontar") = drMaterial.Item("Cantidad") * Me.ntxCantidad.Value * (1 + drMaterial.Item("Merma") / 100)

                Me.ActualizarLotesMaterialQDescontar(drMaterial)
            Next
        End If
    End Sub

    Private Sub ActualizarLotesMaterialQDescontar(ByVal material As DataRow)
        ' Only lot-managed components with both a lot and a location get a Lote entry. Other rows
        ' keep just their QDescontar.
        If CBool(material("GestionStockPorLotes")) _
            AndAlso (Length(material("Lote")) > 0) _
            AndAlso (Length(material("Ubicacion")) > 0) Then

            Me.mLotesComponente.LoteCollection.RemoveAt(material("IDOrdenEstructura"))

            Dim loteComponente As New Lote(CStr(material("IDComponente")), CStr(material("IDAlmacen")))
            loteComponente.Cantidad = CDbl(material("QDescontar"))
            loteComponente.TipoMovimiento = enumTipoMovimiento.Entrada

            ' Finds the row for this material's lot and location in the new Lote's table. Only the
            ' first match receives QDescontar. If nothing matches, the Lote is still added with
            ' its table unchanged.
            Dim selectedRows() As DataRow = loteComponente.DataTable.Select("Lote = " & Quoted(CStr(material("Lote"))) & " AND Ubicacion = " & Quoted(CStr(material("Ubicacion"))))
            If selectedRows.Length > 0 Then
                selectedRows(0).Item("Cantidad") = material("QDescontar")
            End If

            ' Keyed by IDOrdenEstructura, so each bill-of-materials line has at most one entry
            ' after a rebuild.
            Me.mLotesComponente.LoteCollection.Add(loteComponente, material("IDOrdenEstructura"))
        End If
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' The checks run in order: date, negative quantity, exit movement type, entry movement
        ' type. The first one that fails shows its message and nothing is posted.
        If Length(Me.cbxFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Me.ntxCantidad.Value >= 0 Then
            ExpertisApp.GenerateMessage("La cantidad ha de ser negativa.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf Length(Me.cboTipoMovimientoSalida.Value) = 0 Then
            ExpertisApp.GenerateMessage("El {0} es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.lblTipoMovimientoSalida.Text)
        ElseIf Length(Me.cboTipoMovimientoEntrada.Value) = 0 Then
            ExpertisApp.GenerateMessage("El {0} es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.lblTipoMovimientoEntrada.Text)
        Else
            ' With an empty grid nothing is posted and the form stays open.
            If Me.grid.RecordCount > 0 Then
                ' Clone copies only the schema. Rows go in through ItemArray, so the table bound
                ' to the grid is not changed.
                Dim dt As DataTable = CType(Me.grid.DataSource, DataTable).Clone
                Dim material As DataRow

                For Each material In CType(Me.grid.DataSource, DataTable).Rows
                    ' Rows flagged NoDescontar, or with a zero QDescontar, are left out of the
                    ' adjustment.
                    If Not material("NoDescontar") AndAlso (material("QDescontar") <> 0) Then
                        dt.Rows.Add(material.ItemArray)
                    End If
                Next

                ' The entered quantity, both movement types and the filtered materials go to the
                ' business layer together with the order and article data set by the caller.
                Dim param As New BdgOperacion.dataAjusteNegativoOF(Me.mIDOrden, Me.mNOrden, Me.mQFabricada _
                    , Me.txtIDArticulo.Text, Me.txtIDAlmacen.Text, Me.txtLote.Text, Me.txtIDUbicacion.Text _
                    , CDate(Me.cbxFecha.Value), CDbl(Me.ntxCantidad.Value) _
                    , CInt(Me.cboTipoMovimientoSalida.Value), dt _
                    , CInt(Me.cboTipoMovimientoEntrada.Value))

                Dim result As StockUpdateData() = ExpertisApp.ExecuteTask(Of BdgOperacion.dataAjusteNegativoOF, StockUpdateData())(AddressOf BdgOperacion.AjusteNegativoOF, param)

                If Not result Is Nothing Then
                    Dim mensaje As String = String.Empty
                    Dim upd As StockUpdateData

                    ' Each failed update adds its Detalle on a new line under a single translated
                    ' heading. Two failures give the heading plus two lines.
                    For Each upd In result
                        If upd.Estado = EstadoStock.Erroneo Then
                            If Length(mensaje) = 0 Then
                                mensaje = ExpertisApp.Traslate("No se ha podido generar el Ajuste negativo por:")
                            End If

                            mensaje &= ControlChars.NewLine & upd.Detalle
                        End If
                    Next

                    ' With no errors, the user first sees the completion message and then the
                    ' per-article stock update detail.
                    If Length(mensaje) = 0 Then
                        ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Dim dlgDetalle As New DetalleActualizacionStock
                        dlgDetalle.DataSource = result
                        dlgDetalle.ShowDialog()
                    Else
                        ExpertisApp.GenerateMessage(mensaje, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    ' OK is returned whenever the task returns a result, even if some updates
                    ' failed. A Nothing result leaves the dialog open.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            End If
        End If
    End Sub

End Class
