''' <summary>
''' The sales representatives of a document line and their commission. The caller names the line's
''' entity and view (EntityName, ViewName), the line (FilterCriteria), the representatives' entity,
''' view and link fields (jngRepresentantes) and gives the document's customer, currency and date.
''' Choosing a representative proposes the commission percentage the customer has agreed with it
''' (tbClienteRepresentante: first for the line's article, then for any article); the commission is the
''' line's amount times the percentage, and typing a commission works out its percentage. Aceptar
''' saves the representatives; a read-only dialog only shows them.
''' </summary>
Public Class Representantes

    Private Const cnDecimalesPorcentaje As Integer = 2
    Private Const cnVistaClienteRepresentante As String = "tbClienteRepresentante"

    Private mblnSoloLectura As Boolean
    Private mstrIDCliente As String
    Private mstrIDMoneda As String
    Private mdtmFecha As Date = Date.Today
    Private mintDecimales As Integer = 2

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Propiedades "

    Public Property SoloLectura() As Boolean
        Get
            Return mblnSoloLectura
        End Get
        Set(ByVal Value As Boolean)
            mblnSoloLectura = Value
        End Set
    End Property

    ''' <summary>The document's customer, whose agreed commissions are proposed.</summary>
    Public Property IDCliente() As String
        Get
            Return mstrIDCliente
        End Get
        Set(ByVal Value As String)
            mstrIDCliente = Value
        End Set
    End Property

    ''' <summary>The document's currency: the commissions are in it, with its decimals.</summary>
    Public Property IDMoneda() As String
        Get
            Return mstrIDMoneda
        End Get
        Set(ByVal Value As String)
            mstrIDMoneda = Value
        End Set
    End Property

    Public Property Fecha() As Date
        Get
            Return mdtmFecha
        End Get
        Set(ByVal Value As Date)
            mdtmFecha = Value
        End Set
    End Property

#End Region

#Region " Eventos "

    Private Sub Representantes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub
        If [Global].Length(mstrIDMoneda) > 0 Then
            Dim mon As MonedaInfo = ExpertisApp.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, New Moneda.DatosObtenerMoneda(mstrIDMoneda, mdtmFecha))
            If Not mon Is Nothing Then mintDecimales = mon.NDecimalesImporte
        End If
        With Me.jngRepresentantes
            Dim permiso As Janus.Windows.GridEX.InheritableBoolean = IIf(mblnSoloLectura, Janus.Windows.GridEX.InheritableBoolean.False, Janus.Windows.GridEX.InheritableBoolean.True)
            .AllowAddNew = permiso
            .AllowDelete = permiso
            .AllowEdit = permiso
            .Columns("Porcentaje").DefaultValue = 0
            .Columns("Comision").DefaultValue = 0
        End With
        Me.btnAceptar.Visible = Not mblnSoloLectura
        Me.btnCancelar.Text = IIf(mblnSoloLectura, "Cerrar", "Cancelar")
        Me.lblMoneda.Text = mstrIDMoneda & String.Empty
        Me.lblFecha.Text = Format(mdtmFecha, "dd/MM/yyyy")
        RefrescarTotal()
    End Sub

    Private Sub jngRepresentantes_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngRepresentantes.UpdatingCell
        Select Case e.Column.Key
            Case "IDRepresentante"
                If [Global].Length(e.Value) > 0 Then
                    Dim porcentaje As Object = PorcentajeCliente(CStr(e.Value))
                    If Not porcentaje Is Nothing Then
                        Me.jngRepresentantes.SetValue("Porcentaje", porcentaje)
                        Me.jngRepresentantes.SetValue("Comision", Comision(CDbl(porcentaje)))
                    End If
                End If
            Case "Porcentaje"
                If [Global].Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
                    e.Cancel = True
                    Exit Sub
                End If
                Me.jngRepresentantes.SetValue("Comision", Comision(CDbl([Global].Nz(e.Value, 0))))
            Case "Comision"
                If [Global].Length(e.Value) > 0 AndAlso Not IsNumeric(e.Value) Then
                    e.Cancel = True
                    Exit Sub
                End If
                Dim dblImporte As Double = ImporteLinea()
                If dblImporte <> 0 Then
                    Me.jngRepresentantes.SetValue("Porcentaje", [Global].xRound(CDbl([Global].Nz(e.Value, 0)) * 100 / dblImporte, cnDecimalesPorcentaje))
                End If
        End Select
    End Sub

    Private Sub jngRepresentantes_RecordChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngRepresentantes.RecordAdded, jngRepresentantes.RecordUpdated, jngRepresentantes.RecordsDeleted
        RefrescarTotal()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.jngRepresentantes.UpdateData()
        Me.UpdateData(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The changes are left unsaved; marking the record saved closes without the save prompt.
        Me.RecordsState = RecordsState.Saved
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Métodos privados "

    Private Function ImporteLinea() As Double
        Dim dt As DataTable = Me.CurrentData()
        If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse Not dt.Columns.Contains("Importe") Then Return 0
        Return CDbl([Global].Nz(dt.Rows(0)("Importe"), 0))
    End Function

    Private Function Comision(ByVal dblPorcentaje As Double) As Double
        Return [Global].xRound(ImporteLinea() * dblPorcentaje / 100, mintDecimales)
    End Function

    ''' <summary>
    ''' The commission percentage agreed between the customer and the representative: the one for the
    ''' line's article when there is one, otherwise the one for any article. Nothing when none.
    ''' </summary>
    Private Function PorcentajeCliente(ByVal strIDRepresentante As String) As Object
        If [Global].Length(mstrIDCliente) = 0 Then Return Nothing
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, mstrIDCliente))
        f.Add(New StringFilterItem("IDRepresentante", FilterOperator.Equal, strIDRepresentante))
        Dim dt As DataTable = New DataEngine().Filter(cnVistaClienteRepresentante, f)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing

        Dim strIDArticulo As String = String.Empty
        Dim dtLinea As DataTable = Me.CurrentData()
        If Not dtLinea Is Nothing AndAlso dtLinea.Rows.Count > 0 AndAlso dtLinea.Columns.Contains("IDArticulo") Then strIDArticulo = dtLinea.Rows(0)("IDArticulo") & String.Empty
        Dim drGeneral As DataRow = Nothing
        For Each dr As DataRow In dt.Rows
            Dim strArticulo As String = dr("IDArticulo") & String.Empty
            If strArticulo.Length > 0 AndAlso strArticulo = strIDArticulo Then Return [Global].Nz(dr("Porcentaje"), 0)
            If strArticulo.Length = 0 AndAlso drGeneral Is Nothing Then drGeneral = dr
        Next
        If Not drGeneral Is Nothing Then Return [Global].Nz(drGeneral("Porcentaje"), 0)
        Return Nothing
    End Function

    Private Sub RefrescarTotal()
        Dim total As Object = Me.jngRepresentantes.GetTotal(Me.jngRepresentantes.Columns("Comision"), Janus.Windows.GridEX.AggregateFunction.Sum)
        Me.lblPorcentajeAsignado.Text = Format(CDbl([Global].Nz(total, 0)), "#,##0.00")
    End Sub

#End Region

End Class
