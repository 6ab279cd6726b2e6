' Looks up stock for an article and shows it in a grid with a summed physical stock total.
' TxtCodigo is filled by typing, by the IDArticulo property or by the advanced article search.
' GetStocks then turns that code into an article ID, adds any optional parent and characteristic
' filters, and queries a stock view. LimpiarStocks resets the inputs and the results. Keyboard
' shortcuts call the same button handlers. The purchase request button opens another form, passing
' a management centre taken from the property or from the TPV info.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

Public Class frmGestionAlmacen

#Region " Variables "
    Private mIDCentroGestion As String
    Private MStTPVInfo As ClsTPVInfo
    ''' <summary>
    ''' Picking an article here only copies its IDArticulo into TxtCodigo through SelectionChanged;
    ''' the stock query waits until Buscar is pressed.
    ''' </summary>
    Protected WithEvents AdvArticulo As New AdvSearch With {.EntityName = "Articulo", _
                                                                .SecondaryDataFields = "IDArticulo"}
#End Region

#Region " Private Methods "

    Private Sub GetStocks()

        Dim dtCentroGestion As DataTable
        ' Conditions are added to this filter only for inputs that are not empty, so with every
        ' box blank the view is queried with no conditions.
        Dim dfCentroGestion As New Filter
        If Length(Me.TxtCodigo.Text) > 0 Then
            Dim aFilArt As Filter
            Dim dtArt As DataTable
            Dim dtCodigoBarras As DataTable
            aFilArt = New Filter
            ' The code is first tried as a barcode in Articulo, then as a barcode in
            ' ArticuloCodigoBarras. If neither matches, the text itself is used as an IDArticulo.
            ' When several rows match, only the first row's IDArticulo is used.
            aFilArt.Add("CodigoBarras", FilterOperator.Equal, Me.TxtCodigo.Text)
            dtArt = New Articulo().Filter(aFilArt, Nothing, Nothing)
            If dtArt Is Nothing OrElse dtArt.Rows.Count = 0 Then
                dtCodigoBarras = New ArticuloCodigoBarras().Filter(aFilArt, Nothing, Nothing)
                If Not dtCodigoBarras Is Nothing AndAlso dtCodigoBarras.Rows.Count > 0 Then
                    dfCentroGestion.Add("IDArticulo", FilterOperator.Equal, dtCodigoBarras.Rows(0)("IDArticulo"))
                Else
                    dfCentroGestion.Add("IDArticulo", FilterOperator.Equal, Me.TxtCodigo.Text)
                End If
            Else
                dfCentroGestion.Add("IDArticulo", FilterOperator.Equal, dtArt.Rows(0)("IDArticulo"))
            End If
        End If

        ' The parent article and the five characteristic boxes each add an equality condition on
        ' their own column, and only when their text is not empty.
        If Length(Me.AdvIDArticuloPadre.Text) > 0 Then _
        dfCentroGestion.Add("IDArticuloPadre", FilterOperator.Equal, Me.AdvIDArticuloPadre.Text)

        If Length(Me.AdvCaract1.Text) > 0 Then _
        dfCentroGestion.Add("IDCaracteristicaArticulo1", FilterOperator.Equal, Me.AdvCaract1.Text)

        If Length(Me.AdvCaract2.Text) > 0 Then _
        dfCentroGestion.Add("IDCaracteristicaArticulo2", FilterOperator.Equal, Me.AdvCaract2.Text)

        If Length(Me.AdvCaract3.Text) > 0 Then _
        dfCentroGestion.Add("IDCaracteristicaArticulo3", FilterOperator.Equal, Me.AdvCaract3.Text)

        If Length(Me.AdvCaract4.Text) > 0 Then _
        dfCentroGestion.Add("IDCaracteristicaArticulo4", FilterOperator.Equal, Me.AdvCaract4.Text)

        If Length(Me.AdvCaract5.Text) > 0 Then _
        dfCentroGestion.Add("IDCaracteristicaArticulo5", FilterOperator.Equal, Me.AdvCaract5.Text)


        dtCentroGestion = New DataEngine().Filter("vFrmMntoTPVGestionVentaStocks", dfCentroGestion, Nothing, Nothing, False, False)
        If Not dtCentroGestion Is Nothing AndAlso dtCentroGestion.Rows.Count <> 0 Then
            Me.GrdStock.DataSource = dtCentroGestion
            ' The total is the sum of StockFisico over the returned rows; for example, rows
            ' holding 5 and 3 show 8.
            Me.txtStockFisico.Text = Me.GrdStock.GetTotal(Me.GrdStock.Columns("StockFisico"), AggregateFunction.Sum)
            Me.BtnLimpiar.Enabled = True
            Me.GrdStock.Focus()
            ' After focusing the grid, this places the current cell on the first row and first
            ' column.
            Me.GrdStock.Row = 0
            Me.GrdStock.Col = 0
        Else
            ' When the result is missing or empty, the grid is cleared, the total shows 0 and
            ' Limpiar is disabled, so there is nothing left to clear.
            Me.GrdStock.DataSource = Nothing
            Me.txtStockFisico.Text = 0
            Me.BtnLimpiar.Enabled = False
            Me.TxtCodigo.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Both Value and Text are cleared on each search box so that no earlier selection remains; the
    ''' result area is reset the same way as when GetStocks finds nothing.
    ''' </summary>
    Private Sub LimpiarStocks()

        Me.TxtCodigo.Text = String.Empty
        Me.AdvIDArticuloPadre.Value = Nothing
        Me.AdvIDArticuloPadre.Text = String.Empty
        Me.AdvCaract1.Value = Nothing
        Me.AdvCaract1.Text = String.Empty
        Me.AdvCaract2.Value = Nothing
        Me.AdvCaract2.Text = String.Empty
        Me.AdvCaract3.Value = Nothing
        Me.AdvCaract3.Text = String.Empty
        Me.AdvCaract4.Value = Nothing
        Me.AdvCaract4.Text = String.Empty
        Me.AdvCaract5.Value = Nothing
        Me.AdvCaract5.Text = String.Empty
        Me.GrdStock.DataSource = Nothing
        Me.txtStockFisico.Text = 0
        Me.BtnLimpiar.Enabled = False
        Me.TxtCodigo.Focus()

    End Sub

#End Region

#Region " Public Properties "

    Public Property IDCentroGestion() As String
        Get
            Return mIDCentroGestion
        End Get
        Set(ByVal value As String)
            mIDCentroGestion = value
        End Set
    End Property

    Public Property TPVInfo() As ClsTPVInfo
        Get
            Return MStTPVInfo
        End Get
        Set(ByVal value As ClsTPVInfo)
            MStTPVInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this before the form loads makes Load run the stock search at once.
    ''' </summary>
    Public WriteOnly Property IDArticulo() As String
        Set(ByVal value As String)
            Me.TxtCodigo.Text = value
        End Set
    End Property

#End Region

#Region " Events "

    Private Sub frmGestionAlmacen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The search runs on load only when a code was already supplied.
        If Length(Me.TxtCodigo.Text) > 0 Then
            Me.GetStocks()
        End If

    End Sub

    Private Sub frmGestionAlmacen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+S, Alt+B and Alt+L call the button handlers directly. F12 and Escape both go through
        ' BtnCerrar.
        If e.Alt Then
            If e.KeyCode = Keys.S Then
                Me.BtnGenSolCompra_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = Keys.B Then
                Me.BtnBuscar_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = Keys.L Then
                Me.BtnLimpiar_Click(Me, New System.EventArgs)
            End If
        End If
        If e.KeyCode = Keys.F12 Then Me.BtnCerrar.PerformClick()
        If e.KeyCode = Keys.Escape Then Me.BtnCerrar.PerformClick()
    End Sub

    Private Sub BtnGenSolCompra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGenSolCompra.Click
        Dim objCentroGestion As New Hashtable
        ' The IDCentroGestion property wins when it is not empty. Otherwise the centre comes from
        ' TPVInfo, which must then have been set.
        If Length(mIDCentroGestion) > 0 Then
            objCentroGestion.Add("IDCentroGestion", mIDCentroGestion)
        Else
            objCentroGestion.Add("IDCentroGestion", MStTPVInfo.CentroGestion)
        End If
        ExpertisApp.OpenForm("SOLTRANS", Nothing, objCentroGestion, Nothing)
    End Sub

    Private Sub BtnAdvArticulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdvArticulo.Click
        Me.AdvArticulo.OpenAdvancedSearch()
    End Sub

    Private Sub AdvArticulo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticulo.SelectionChanged
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Me.TxtCodigo.Text = e.Selected.Rows(0)("IDArticulo")
        End If
    End Sub

    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscar.Click
        GetStocks()
    End Sub

    Private Sub BtnLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLimpiar.Click
        LimpiarStocks()
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' When the form is shown as a dialog, setting DialogResult closes it and returns Cancel to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
