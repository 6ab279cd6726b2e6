''' <summary>
''' Generates the billing milestones (due dates, entity ObraTrabajoFacturacion) of a billable line of
''' a project: a material, labour, centre, expense or miscellaneous line of a job, or the material of
''' a rental. The dialog shows the line and its sale amount, the part already billed and the part to
''' spread; the user gives the number of milestones, the first date and the period between them
''' (days, weeks, months), and Generar proposes the milestones with equal amounts (the last one takes
''' what rounding leaves), which can then be changed one by one. Aceptar replaces the line's unbilled
''' milestones with these; billed milestones are kept and shown read-only.
''' </summary>
Public Class FrmGeneraVencimientos

    Private Const cnEntidadVencimiento As String = "ObraTrabajoFacturacion"
    Private Const cnDecimalesPorcentaje As Integer = 2

    ''' <summary>Per kind of line: its link column, its sale amount and its description.</summary>
    Private Shared ReadOnly mCamposLinea()() As String = { _
        New String() {"IDLineaMaterial", "ImpPrevMatVentaA", "DescMaterial"}, _
        New String() {"IDLineaMod", "ImpPrevModVentaA", "DescCategoria"}, _
        New String() {"IDLineaCentro", "ImpPrevCentroVentaA", "DescCentro"}, _
        New String() {"IDLineaGasto", "ImpPrevGastoVentaA", "DescGasto"}, _
        New String() {"IDLineaVarios", "ImpPrevVariosVentaA", "DescVarios"}}

    Private mdblQPrevTrabajo As Double
    Private mdrLinea As DataRow
    Private mdrObra As DataRow
    Private mstrCampoLinea As String
    Private mstrCampoImporte As String
    Private mstrCampoDescripcion As String
    Private mdblImporteFacturado As Double
    Private mintDecimalesA As Integer = 2
    Private mdtVencimientos As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.cboTipoPeriodo.Items.AddRange(New Object() {"Días", "Semanas", "Meses"})
        Me.cboTipoPeriodo.SelectedIndex = 2
        Me.ntxNumVencimientos.Value = 1
        Me.ntxPeriodo.Value = 1
        Me.clbPrimerVencimiento.Value = Date.Today
    End Sub

    ''' <summary>The planned quantity of the job the line belongs to (shown).</summary>
    Public Property QPrevTrabajo() As Double
        Get
            Return mdblQPrevTrabajo
        End Get
        Set(ByVal Value As Double)
            mdblQPrevTrabajo = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens the milestones of the line (drLinea) of the project (drObra). The kind of line
    ''' (ClaseVencimiento) is the one its columns show.
    ''' </summary>
    Public Sub AbrirGeneracionVencimientos(ByVal drLinea As DataRow, ByVal drObra As DataRow, ByVal ClaseVencimiento As enumottfClaseVencimiento)
        mdrLinea = drLinea
        mdrObra = drObra
        For Each campos As String() In mCamposLinea
            If drLinea.Table.Columns.Contains(campos(0)) Then
                mstrCampoLinea = campos(0)
                mstrCampoImporte = campos(1)
                mstrCampoDescripcion = campos(2)
                Exit For
            End If
        Next
        If mstrCampoLinea Is Nothing Then
            ExpertisApp.GenerateMessage("La línea seleccionada no es facturable por Hitos de Facturación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim monA As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.Today)
        If Not monA Is Nothing Then mintDecimalesA = monA.NDecimalesImporte

        Me.txtLinea.Text = drLinea(mstrCampoLinea) & String.Empty
        Me.lblDescLinea.Text = Valor(drLinea, mstrCampoDescripcion) & String.Empty
        Me.ntxQPrevTrabajo.Value = mdblQPrevTrabajo
        Me.ntxImporte.Value = CDbl([Global].Nz(Valor(drLinea, mstrCampoImporte), 0))
        If IsDate(Valor(drObra, "FechaInicio")) Then Me.clbPrimerVencimiento.Value = CDate(Valor(drObra, "FechaInicio"))

        CargarVencimientos()
        Me.ShowDialog()
    End Sub

#Region " Eventos "

    Private Sub btnGenerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerar.Click
        Dim intNum As Integer = CInt([Global].Nz(Me.ntxNumVencimientos.Value, 0))
        Dim intPeriodo As Integer = CInt([Global].Nz(Me.ntxPeriodo.Value, 0))
        If intNum <= 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el número de Vencimientos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Not IsDate(Me.clbPrimerVencimiento.Value) Then
            ExpertisApp.GenerateMessage("Debe indicar la Fecha del primer Vencimiento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If intNum > 1 AndAlso intPeriodo <= 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Periodo entre Vencimientos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        For Each dr As DataRow In mdtVencimientos.Select("Facturado = False")
            mdtVencimientos.Rows.Remove(dr)
        Next

        Dim dblPendiente As Double = ImportePendiente()
        Dim dblRepartido As Double = 0
        Dim dtmFecha As Date = CDate(Me.clbPrimerVencimiento.Value)
        Dim strIntervalo As String = New String() {"d", "ww", "m"}(Math.Max(0, Me.cboTipoPeriodo.SelectedIndex))
        For i As Integer = 1 To intNum
            Dim dblImporte As Double
            If i = intNum Then
                dblImporte = [Global].xRound(dblPendiente - dblRepartido, mintDecimalesA)
            Else
                dblImporte = [Global].xRound(dblPendiente / intNum, mintDecimalesA)
            End If
            dblRepartido += dblImporte
            Dim dr As DataRow = mdtVencimientos.NewRow
            dr("FechaVencimiento") = DateAdd(strIntervalo, intPeriodo * (i - 1), dtmFecha)
            dr("DescVencimiento") = Me.lblDescLinea.Text
            dr("ImpVencimientoA") = dblImporte
            dr("Porcentaje") = Porcentaje(dblImporte)
            dr("Facturado") = False
            mdtVencimientos.Rows.Add(dr)
        Next
        RefrescarTotales()
    End Sub

    ''' <summary>Billed milestones cannot be changed; an amount and its percentage follow each other.</summary>
    Private Sub jngVencimientos_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngVencimientos.UpdatingCell
        If CBool([Global].Nz(Me.jngVencimientos.GetValue("Facturado"), False)) Then
            e.Cancel = True
            Exit Sub
        End If
        Select Case e.Column.Key
            Case "ImpVencimientoA"
                If Not IsNumeric(e.Value) Then
                    e.Cancel = True
                Else
                    Me.jngVencimientos.SetValue("Porcentaje", Porcentaje(CDbl(e.Value)))
                End If
            Case "Porcentaje"
                If Not IsNumeric(e.Value) Then
                    e.Cancel = True
                Else
                    Me.jngVencimientos.SetValue("ImpVencimientoA", [Global].xRound(CDbl(Me.ntxImporte.Value) * CDbl(e.Value) / 100, mintDecimalesA))
                End If
            Case "FechaVencimiento"
                If Not IsDate(e.Value) Then e.Cancel = True
        End Select
    End Sub

    Private Sub jngVencimientos_RecordChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngVencimientos.RecordUpdated, jngVencimientos.RecordsDeleted
        RefrescarTotales()
    End Sub

    Private Sub jngVencimientos_DeletingRecord(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles jngVencimientos.DeletingRecord
        If CBool([Global].Nz(e.Row.Cells("Facturado").Value, False)) Then
            ExpertisApp.GenerateMessage("No se puede eliminar un Vencimiento facturado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.jngVencimientos.UpdateData()
        Dim dblTotal As Double = CDbl([Global].Nz(mdtVencimientos.Compute("SUM(ImpVencimientoA)", String.Empty), 0))
        If [Global].xRound(dblTotal, mintDecimalesA) <> [Global].xRound(CDbl(Me.ntxImporte.Value), mintDecimalesA) Then
            If ExpertisApp.GenerateMessage("El importe de los Vencimientos (|) no coincide con el importe de la línea (|). ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                           Format(dblTotal, "#,##0.00"), Format(CDbl(Me.ntxImporte.Value), "#,##0.00")) <> DialogResult.Yes Then Exit Sub
        End If
        Try
            Me.Cursor = Cursors.WaitCursor
            GuardarVencimientos()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Métodos privados "

    Private Shared Function Valor(ByVal dr As DataRow, ByVal strColumna As String) As Object
        If dr Is Nothing OrElse strColumna Is Nothing OrElse Not dr.Table.Columns.Contains(strColumna) Then Return DBNull.Value
        Return dr(strColumna)
    End Function

    Private Function FiltroLinea() As Filter
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", FilterOperator.Equal, mdrObra("IDObra")))
        f.Add(New NumberFilterItem(mstrCampoLinea, FilterOperator.Equal, mdrLinea(mstrCampoLinea)))
        Return f
    End Function

    ''' <summary>The milestones the line already has, billed ones included, in date order.</summary>
    Private Sub CargarVencimientos()
        Dim dt As DataTable = BusinessHelper.CreateBusinessObject(cnEntidadVencimiento).Filter(FiltroLinea(), "FechaVencimiento")
        mdtVencimientos = New DataTable
        mdtVencimientos.Columns.Add("IDVencimiento", GetType(Integer))
        mdtVencimientos.Columns.Add("FechaVencimiento", GetType(Date))
        mdtVencimientos.Columns.Add("DescVencimiento", GetType(String))
        mdtVencimientos.Columns.Add("Porcentaje", GetType(Double))
        mdtVencimientos.Columns.Add("ImpVencimientoA", GetType(Double))
        mdtVencimientos.Columns.Add("Facturado", GetType(Boolean))
        mdblImporteFacturado = 0
        For Each drVto As DataRow In dt.Rows
            Dim dr As DataRow = mdtVencimientos.NewRow
            dr("IDVencimiento") = drVto("IDVencimiento")
            dr("FechaVencimiento") = drVto("FechaVencimiento")
            dr("DescVencimiento") = drVto("DescVencimiento")
            dr("ImpVencimientoA") = [Global].Nz(drVto("ImpVencimientoA"), 0)
            dr("Porcentaje") = Porcentaje(CDbl(dr("ImpVencimientoA")))
            dr("Facturado") = CBool([Global].Nz(drVto("Facturado"), False))
            If CBool(dr("Facturado")) Then mdblImporteFacturado += CDbl(dr("ImpVencimientoA"))
            mdtVencimientos.Rows.Add(dr)
        Next
        mdtVencimientos.AcceptChanges()
        Me.jngVencimientos.DataSource = mdtVencimientos
        Me.ntxFacturado.Value = mdblImporteFacturado
        RefrescarTotales()
    End Sub

    Private Function ImportePendiente() As Double
        Return CDbl([Global].Nz(Me.ntxImporte.Value, 0)) - mdblImporteFacturado
    End Function

    Private Function Porcentaje(ByVal dblImporte As Double) As Double
        Dim dblImporteLinea As Double = CDbl([Global].Nz(Me.ntxImporte.Value, 0))
        If dblImporteLinea = 0 Then Return 0
        Return [Global].xRound(dblImporte * 100 / dblImporteLinea, cnDecimalesPorcentaje)
    End Function

    Private Sub RefrescarTotales()
        If mdtVencimientos Is Nothing Then Exit Sub
        Me.ntxTotalVencimientos.Value = CDbl([Global].Nz(mdtVencimientos.Compute("SUM(ImpVencimientoA)", String.Empty), 0))
    End Sub

    ''' <summary>
    ''' The line's unbilled milestones are deleted and the unbilled ones of the grid are created, in
    ''' one update of the ObraTrabajoFacturacion business object, which gives them their keys.
    ''' </summary>
    Private Sub GuardarVencimientos()
        Dim bh As BusinessHelper = BusinessHelper.CreateBusinessObject(cnEntidadVencimiento)
        Dim fPendientes As Filter = FiltroLinea()
        fPendientes.Add(New BooleanFilterItem("Facturado", False))
        Dim dtGuardar As DataTable = bh.Filter(fPendientes)
        For Each dr As DataRow In dtGuardar.Rows
            dr.Delete()
        Next

        For Each drVto As DataRow In mdtVencimientos.Select("Facturado = False")
            Dim dtNuevo As DataTable = bh.AddNewForm()
            Dim dr As DataRow = dtNuevo.Rows(0)
            dr("IDObra") = mdrObra("IDObra")
            AsignarSiExiste(dr, "IDTrabajo", Valor(mdrLinea, "IDTrabajo"))
            dr(mstrCampoLinea) = mdrLinea(mstrCampoLinea)
            AsignarSiExiste(dr, "IDArticulo", IIf([Global].Length(Valor(mdrLinea, "IDMaterial")) > 0, Valor(mdrLinea, "IDMaterial"), Valor(mdrLinea, "IDArticulo")))
            AsignarSiExiste(dr, "IDCliente", Valor(mdrObra, "IDCliente"))
            AsignarSiExiste(dr, "IDMoneda", Valor(mdrObra, "IDMoneda"))
            dr("FechaVencimiento") = drVto("FechaVencimiento")
            AsignarSiExiste(dr, "DescVencimiento", drVto("DescVencimiento"))
            dr("ImpVencimientoA") = drVto("ImpVencimientoA")
            Dim dblCambioA As Double = CDbl([Global].Nz(Valor(mdrObra, "CambioA"), 1))
            If dblCambioA = 0 Then dblCambioA = 1
            AsignarSiExiste(dr, "ImpVencimiento", [Global].xRound(CDbl(drVto("ImpVencimientoA")) / dblCambioA, mintDecimalesA))
            AsignarSiExiste(dr, "Facturado", False)
            If dtGuardar.Columns.Count = 0 Then dtGuardar = dtNuevo.Clone()
            dtGuardar.ImportRow(dr)
        Next
        bh.Update(dtGuardar)
    End Sub

    Private Shared Sub AsignarSiExiste(ByVal dr As DataRow, ByVal strColumna As String, ByVal valor As Object)
        If dr.Table.Columns.Contains(strColumna) Then dr(strColumna) = IIf(valor Is Nothing, DBNull.Value, valor)
    End Sub

#End Region

End Class
