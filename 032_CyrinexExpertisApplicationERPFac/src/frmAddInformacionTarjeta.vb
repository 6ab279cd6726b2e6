''' <summary>
''' Información de la tarjeta: shown for a due date of a sales invoice. A due date that has one (IDTarjeta) shows it;
''' otherwise the one typed here is saved (tbTarjeta) and linked to the collections of IDCobros
''' (tbCobro.IDTarjeta). SoloLectura shows it without saving.
''' </summary>
Public Class frmAddInformacionTarjeta

    Public IDTarjeta As Object
    Public SoloLectura As Boolean
    Public IDCobros() As Integer = New Integer() {}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmAddInformacionTarjeta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Length(IDTarjeta) > 0 Then
            Dim dt As DataTable = New DataEngine().Filter("tbTarjeta", New NumberFilterItem("IDTarjeta", IDTarjeta))
            If dt.Rows.Count > 0 Then
                Me.txtNTarjeta.Text = dt.Rows(0)("NTarjeta") & String.Empty
                Me.txtTitular.Text = dt.Rows(0)("Titular") & String.Empty
                If Length(dt.Rows(0)("FechaCaducidad")) > 0 Then Me.txtFechaCaducidad.Value = CDate(dt.Rows(0)("FechaCaducidad"))
                Me.txtImporte.Text = dt.Rows(0)("Importe") & String.Empty
            End If
        End If
        Me.txtNTarjeta.Enabled = Not SoloLectura
        Me.txtTitular.Enabled = Not SoloLectura
        Me.txtFechaCaducidad.Enabled = Not SoloLectura
        Me.txtImporte.Enabled = Not SoloLectura
        Me.btnAceptar.Enabled = Not SoloLectura
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim nuevo As Boolean = (Length(IDTarjeta) = 0)
        If nuevo Then IDTarjeta = AdminData.GetAutoNumeric
        Dim cmd As System.Data.Common.DbCommand = AdminData.GetCommand()
        If nuevo Then
            cmd.CommandText = "INSERT INTO tbTarjeta (IDTarjeta, NTarjeta, Titular, FechaCaducidad, Importe) VALUES (@id, @p0, @p1, @p2, @p3)"
        Else
            cmd.CommandText = "UPDATE tbTarjeta SET NTarjeta = @p0, Titular = @p1, FechaCaducidad = @p2, Importe = @p3 WHERE IDTarjeta = @id"
        End If
        AddParam(cmd, "@id", IDTarjeta)
        AddParam(cmd, "@p0", Me.txtNTarjeta.Text)
        AddParam(cmd, "@p1", Me.txtTitular.Text)
        AddParam(cmd, "@p2", Me.txtFechaCaducidad.Value.Date)
        AddParam(cmd, "@p3", CDbl(Nz(Val(Me.txtImporte.Text), 0)))
        AdminData.Execute(cmd)
        VincularCobros("IDTarjeta", IDTarjeta, IDCobros)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
