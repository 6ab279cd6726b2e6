''' <summary>
''' The detail of an article in the user's last purchase planning (048 CIPlanifCompra's "Ver
''' Detalle Artículo"): its gross and net demand, stock and supplies in progress in the planning's
''' work store (AlmacenTrabajoCompras), what it lacks and what is to buy, and below the articles
''' whose needs it comes from (PlanificacionCompras.GetPlanifCompraArticuloDetalle). A click on a
''' row shows that article's detail.
''' </summary>
Public Class frmPlanifDetalle

    ''' <summary>The article shown; set before the form loads.</summary>
    Public StrIDArticulo As String

    Private Sub frmPlanifDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TxtArticulo.Text = Me.StrIDArticulo
        CargarCabecera()
    End Sub

    Private Sub CargarCabecera()
        Me.TxtDenominacion.Text = String.Empty
        Me.TxtBruto.Text = String.Empty
        Me.TxtNeto.Text = String.Empty
        Me.TxtStock.Text = String.Empty
        Me.TxtEnCurso.Text = String.Empty
        Me.TxtNecesidad.Text = String.Empty
        Me.TxtAComprar.Text = String.Empty
        If Length(Me.TxtArticulo.Text) = 0 Then Exit Sub
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.Planificacion.AlmacenTrabajoCompras.ObtenerArticuloAlmacen, Me.TxtArticulo.Text)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            Me.TxtDenominacion.Text = dr("DescArticulo") & String.Empty
            Me.TxtBruto.Text = CStr(Nz(dr("Bruto"), 0))
            Me.TxtNeto.Text = CStr(Nz(dr("Neto"), 0))
            Me.TxtStock.Text = CStr(Nz(dr("Stock"), 0))
            Me.TxtEnCurso.Text = CStr(Nz(dr("EnCurso"), 0))
            ' What it lacks is the net demand less the stock, and what is to buy that less what is
            ' coming in, neither below zero.
            Dim necesidad As Double = Math.Max(Nz(dr("Neto"), 0) - Nz(dr("Stock"), 0), 0)
            Me.TxtNecesidad.Text = CStr(necesidad)
            Me.TxtAComprar.Text = CStr(Math.Max(necesidad - Nz(dr("EnCurso"), 0), 0))
        End If
        Me.GridEstructura.DataSource = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.Planificacion.PlanificacionCompras.GetPlanifCompraArticuloDetalle, Me.TxtArticulo.Text)
        Me.GridEstructura.RetrieveStructure()
    End Sub

    Private Sub GridEstructura_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEstructura.DoubleClick
        If Me.GridEstructura.RowCount = 0 Then Exit Sub
        Dim IDArticulo As String = Me.GridEstructura.GetValue("IDArticulo") & String.Empty
        If Length(IDArticulo) > 0 Then
            Me.StrIDArticulo = IDArticulo
            Me.TxtArticulo.Text = IDArticulo
            CargarCabecera()
        End If
    End Sub

    Private Sub TxtArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArticulo.Validated
        Me.StrIDArticulo = Me.TxtArticulo.Text
        CargarCabecera()
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

End Class
