''' <summary>
''' Transport data of a sales delivery note: shipping method (IDFormaEnvio), carrier company and
''' its tax id, driver, driver's id card, plate and trailer. SetData takes the note's header row;
''' Aceptar writes the values typed into that row (only the columns it has, and only those that
''' changed, so an unchanged note stays Unchanged), Cancelar leaves it as it was. Picking one of the
''' shipping method's saved details (tbMaestroFormaEnvioDetalle) fills driver, id card, plate and
''' trailer.
''' </summary>
Public Class frmdatostransporte

    Private Const cnVistaDetalles As String = "tbMaestroFormaEnvioDetalle"

    Private mRow As DataRow

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The delivery note header row whose transport data is shown and edited.
    ''' </summary>
    Public Sub SetData(ByVal row As DataRow)
        mRow = row
        If mRow Is Nothing Then Exit Sub
        Me.AdvFormaEnvio.Value = LeerValor("IDFormaEnvio")
        Me.txtEmpresa.Text = LeerValor("EmpresaTransp")
        Me.txtCifTransp.Text = LeerValor("CifTransportista")
        Me.txtConductor.Text = LeerValor("Conductor")
        Me.txtDniConductor.Text = LeerValor("DNIConductor")
        Me.txtMatricula.Text = LeerValor("Matricula")
        Me.txtRemolque.Text = LeerValor("Remolque")
        CargarDetalles()
    End Sub

    Private Function LeerValor(ByVal columna As String) As String
        If mRow.Table.Columns.Contains(columna) Then Return mRow(columna) & String.Empty
        Return String.Empty
    End Function

    ''' <summary>
    ''' Writes a value into the row when the row has the column and the value differs; an empty
    ''' text is written as a null.
    ''' </summary>
    Private Sub EscribirValor(ByVal columna As String, ByVal valor As String)
        If Not mRow.Table.Columns.Contains(columna) Then Exit Sub
        valor = valor & String.Empty
        If (mRow(columna) & String.Empty) = valor Then Exit Sub
        If valor.Length = 0 Then
            mRow(columna) = DBNull.Value
        Else
            mRow(columna) = valor
        End If
    End Sub

    ''' <summary>
    ''' The saved transport details of the shipping method chosen.
    ''' </summary>
    Private Sub CargarDetalles()
        Dim strFormaEnvio As String = Me.AdvFormaEnvio.Value & String.Empty
        If strFormaEnvio.Length = 0 Then
            Me.cmbDetalles.DataSource = Nothing
            Me.cmbDetalles.Enabled = False
            Exit Sub
        End If
        Dim f As New Filter
        f.Add(New StringFilterItem("IDFormaEnvio", FilterOperator.Equal, strFormaEnvio))
        Dim dt As DataTable = New DataEngine().Filter(cnVistaDetalles, f, Nothing, "IDFormaEnvioDetalle")
        If Not dt Is Nothing Then
            If Not dt.Columns.Contains("DescDetalle") Then dt.Columns.Add("DescDetalle", GetType(String))
            For Each dr As DataRow In dt.Rows
                dr("DescDetalle") = (dr("Conductor") & String.Empty) & " - " & (dr("Matricula") & String.Empty)
            Next
            dt.AcceptChanges()
        End If
        Me.cmbDetalles.DisplayMember = "DescDetalle"
        Me.cmbDetalles.ValueMember = "IDFormaEnvioDetalle"
        Me.cmbDetalles.DataSource = dt
        Me.cmbDetalles.Enabled = Not dt Is Nothing AndAlso dt.Rows.Count > 0
    End Sub

    Private Sub AdvFormaEnvio_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvFormaEnvio.SelectionChanged
        CargarDetalles()
    End Sub

    Private Sub cmbDetalles_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDetalles.ValueChanged
        Dim drv As DataRowView = TryCast(Me.cmbDetalles.SelectedItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        Me.txtConductor.Text = drv("Conductor") & String.Empty
        Me.txtDniConductor.Text = drv("DNIConductor") & String.Empty
        Me.txtMatricula.Text = drv("Matricula") & String.Empty
        Me.txtRemolque.Text = drv("Remolque") & String.Empty
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Not mRow Is Nothing Then
            EscribirValor("IDFormaEnvio", Me.AdvFormaEnvio.Value & String.Empty)
            EscribirValor("EmpresaTransp", Me.txtEmpresa.Text)
            EscribirValor("CifTransportista", Me.txtCifTransp.Text)
            EscribirValor("Conductor", Me.txtConductor.Text)
            EscribirValor("DNIConductor", Me.txtDniConductor.Text)
            EscribirValor("Matricula", Me.txtMatricula.Text)
            EscribirValor("Remolque", Me.txtRemolque.Text)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
