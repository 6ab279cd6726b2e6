''' <summary>
''' Edits, in place, the detail rows of one line held in a table of the caller (the analytic
''' breakdown of an entry, the taxes of a document line): only the rows whose key column holds the
''' line's key are shown; new rows take the line's values. A percentage column may share out an
''' amount, and the share may have to add up to 100 %. Cancel puts every row back as it was.
''' </summary>
Friend Class FrmDetalleLineas

    ''' <summary>A row of the line as it was when the window opened.</summary>
    Private Class FilaOriginal
        Public Fila As DataRow
        Public Valores() As Object
        Public Estado As DataRowState
    End Class

    Private ReadOnly mTabla As DataTable
    Private ReadOnly mVista As DataView
    Private ReadOnly mValoresNuevos As Dictionary(Of String, Object)
    Private ReadOnly mSoloLectura As Boolean
    Private ReadOnly mOriginales As New List(Of FilaOriginal)
    Private ReadOnly mAñadidas As New List(Of DataRow)

    Private mColImporte As String
    Private mColPorcentaje As String
    Private mImporte As Double
    Private mTotalPorcentaje As String
    Private mRecalculando As Boolean
    Private ReadOnly mFiltro As String

    ''' <summary>The columns left out of the grid (the line's key and the values it fixes).</summary>
    Public ReadOnly ColumnasOcultas As New List(Of String)

    Public Sub New(ByVal Titulo As String, ByVal Info As String, ByVal Tabla As DataTable, ByVal ColClave As String, ByVal ValorClave As Object, _
                   ByVal ValoresNuevos As Dictionary(Of String, Object), ByVal SoloLectura As Boolean)
        InitializeComponent()
        mTabla = Tabla
        mValoresNuevos = ValoresNuevos
        mSoloLectura = SoloLectura
        Me.Text = Titulo
        lblInfo.Text = Info

        mVista = New DataView(Tabla)
        If Not ColClave Is Nothing Then
            Dim Valor As Object = ValorClave
            If Engine.Length(Valor) > 0 AndAlso Not Tabla.Columns(ColClave).DataType Is Valor.GetType() Then
                Valor = Convert.ChangeType(Valor, Tabla.Columns(ColClave).DataType, Globalization.CultureInfo.CurrentCulture)
            End If
            If Engine.Length(Valor) = 0 Then
                mFiltro = "[" & ColClave & "] IS NULL"
            Else
                Dim f As New Engine.Filter
                f.Add(New Engine.FilterItem(ColClave, Valor))
                mFiltro = f.Compose(New Engine.AdoFilterComposer)
            End If
            mVista.RowFilter = mFiltro
        End If

        ' Every row of the line is kept as it is, deleted ones too, so Cancel can restore them.
        Dim Todas As New DataView(Tabla, mVista.RowFilter, Nothing, DataViewRowState.CurrentRows)
        For Each drv As DataRowView In Todas
            mOriginales.Add(New FilaOriginal With {.Fila = drv.Row, .Valores = drv.Row.ItemArray, .Estado = drv.Row.RowState})
        Next
    End Sub

    ''' <summary>
    ''' A percentage column shares out Importe: a percentage fills its amount, an amount fills its
    ''' percentage (both rounded to 2 decimals).
    ''' </summary>
    Public Sub Reparto(ByVal ColImporte As String, ByVal ColPorcentaje As String, ByVal Importe As Double)
        mColImporte = ColImporte
        mColPorcentaje = ColPorcentaje
        mImporte = Importe
    End Sub

    ''' <summary>The rows of the line must add up to 100 % (when there are rows) to be accepted.</summary>
    Public Sub ExigirTotalPorcentaje(ByVal ColPorcentaje As String)
        mTotalPorcentaje = ColPorcentaje
    End Sub

    Private Sub FrmDetalleLineas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmdAceptar.Text = Engine.UI.ExpertisApp.Traslate(cmdAceptar.Text)
        cmdCancelar.Text = Engine.UI.ExpertisApp.Traslate(cmdCancelar.Text)

        GridDetalle.SetDataBinding(mVista, String.Empty)
        ' Binding may clear the view's filter (the grid's binding source applies its own), so the
        ' line's filter is set again once the grid is bound.
        mVista.RowFilter = mFiltro
        GridDetalle.RetrieveStructure()
        For Each c As String In ColumnasOcultas
            If GridDetalle.RootTable.Columns.Contains(c) Then GridDetalle.RootTable.Columns(c).Visible = False
        Next

        Dim Permitir As Janus.Windows.GridEX.InheritableBoolean = If(mSoloLectura, Janus.Windows.GridEX.InheritableBoolean.False, Janus.Windows.GridEX.InheritableBoolean.True)
        GridDetalle.AllowEdit = Permitir
        GridDetalle.AllowAddNew = Permitir
        GridDetalle.AllowDelete = Permitir
        cmdCancelar.Visible = Not mSoloLectura

        AddHandler mTabla.TableNewRow, AddressOf Tabla_TableNewRow
        AddHandler mTabla.RowChanged, AddressOf Tabla_RowChanged
        AddHandler mTabla.ColumnChanged, AddressOf Tabla_ColumnChanged
        MostrarTotal()
    End Sub

    Private Sub Tabla_TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        For Each kv As KeyValuePair(Of String, Object) In mValoresNuevos
            If e.Row.Table.Columns.Contains(kv.Key) Then e.Row(kv.Key) = If(kv.Value Is Nothing, CObj(DBNull.Value), kv.Value)
        Next
    End Sub

    Private Sub Tabla_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        If e.Action = DataRowAction.Add AndAlso Not mAñadidas.Contains(e.Row) Then mAñadidas.Add(e.Row)
        MostrarTotal()
    End Sub

    Private Sub Tabla_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        If mRecalculando OrElse mColPorcentaje Is Nothing Then Exit Sub
        mRecalculando = True
        Try
            If String.Equals(e.Column.ColumnName, mColPorcentaje, StringComparison.OrdinalIgnoreCase) Then
                e.Row(mColImporte) = Math.Round(mImporte * CDbl(Engine.Nz(e.ProposedValue, 0)) / 100, 2)
            ElseIf String.Equals(e.Column.ColumnName, mColImporte, StringComparison.OrdinalIgnoreCase) AndAlso mImporte <> 0 Then
                e.Row(mColPorcentaje) = Math.Round(CDbl(Engine.Nz(e.ProposedValue, 0)) * 100 / mImporte, 2)
            End If
        Finally
            mRecalculando = False
        End Try
    End Sub

    Private Function SumaPorcentaje() As Double
        Dim Suma As Double
        For Each drv As DataRowView In mVista
            Suma += CDbl(Engine.Nz(drv(mTotalPorcentaje), 0))
        Next
        Return Suma
    End Function

    Private Sub MostrarTotal()
        If mTotalPorcentaje Is Nothing Then Exit Sub
        lblTotal.Text = Engine.UI.ExpertisApp.Traslate("Total") & ": " & Format(SumaPorcentaje(), "0.00") & " %"
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Not mSoloLectura Then
            GridDetalle.UpdateData()
            If Not mTotalPorcentaje Is Nothing AndAlso mVista.Count > 0 AndAlso Math.Abs(SumaPorcentaje() - 100) > 0.005 Then
                Engine.UI.ExpertisApp.GenerateMessage("El reparto debe sumar el 100%. Suma actual: |", System.Windows.Forms.MessageBoxButtons.OK, _
                                                      System.Windows.Forms.MessageBoxIcon.Exclamation, Format(SumaPorcentaje(), "0.00"))
                Exit Sub
            End If
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub FrmDetalleLineas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler mTabla.TableNewRow, AddressOf Tabla_TableNewRow
        RemoveHandler mTabla.RowChanged, AddressOf Tabla_RowChanged
        RemoveHandler mTabla.ColumnChanged, AddressOf Tabla_ColumnChanged
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK AndAlso Not mSoloLectura Then Restaurar()
    End Sub

    ''' <summary>Puts the line's rows back as they were when the window opened.</summary>
    Private Sub Restaurar()
        GridDetalle.CancelCurrentEdit()
        For Each dr As DataRow In mAñadidas
            If dr.RowState <> DataRowState.Detached AndAlso dr.RowState <> DataRowState.Deleted Then dr.Delete()
        Next
        For Each o As FilaOriginal In mOriginales
            Select Case o.Fila.RowState
                Case DataRowState.Detached
                    ' A row added before the window and deleted in it: it comes back as added.
                    Dim nr As DataRow = mTabla.NewRow
                    nr.ItemArray = o.Valores
                    mTabla.Rows.Add(nr)
                Case DataRowState.Deleted
                    o.Fila.RejectChanges()
                    Reponer(o)
                Case Else
                    Reponer(o)
            End Select
        Next
    End Sub

    Private Shared Sub Reponer(ByVal o As FilaOriginal)
        Dim Actual() As Object = o.Fila.ItemArray
        Dim Igual As Boolean = True
        For i As Integer = 0 To Actual.Length - 1
            If Not Object.Equals(Actual(i), o.Valores(i)) Then Igual = False : Exit For
        Next
        If Not Igual Then o.Fila.ItemArray = o.Valores
        If o.Estado = DataRowState.Unchanged AndAlso o.Fila.RowState <> DataRowState.Unchanged Then o.Fila.AcceptChanges()
    End Sub

End Class
