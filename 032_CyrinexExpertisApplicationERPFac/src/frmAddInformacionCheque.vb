''' <summary>
''' Información del cheque: shown for a due date of a sales invoice. A due date that has one (IDCheque) shows it;
''' otherwise the one typed here is saved (tbCheque) and linked to the collections of IDCobros
''' (tbCobro.IDCheque). SoloLectura shows it without saving.
''' </summary>
Public Class frmAddInformacionCheque

    Public IDCheque As Object
    Public SoloLectura As Boolean
    Public IDCobros() As Integer = New Integer() {}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmAddInformacionCheque_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Length(IDCheque) > 0 Then
            Dim dt As DataTable = New DataEngine().Filter("tbCheque", New NumberFilterItem("IDCheque", IDCheque))
            If dt.Rows.Count > 0 Then
                Me.txtNCheque.Text = dt.Rows(0)("NCheque") & String.Empty
                Me.txtBanco.Text = dt.Rows(0)("Banco") & String.Empty
                If Length(dt.Rows(0)("FechaCheque")) > 0 Then Me.txtFechaCheque.Value = CDate(dt.Rows(0)("FechaCheque"))
                Me.txtImporte.Text = dt.Rows(0)("Importe") & String.Empty
            End If
        End If
        Me.txtNCheque.Enabled = Not SoloLectura
        Me.txtBanco.Enabled = Not SoloLectura
        Me.txtFechaCheque.Enabled = Not SoloLectura
        Me.txtImporte.Enabled = Not SoloLectura
        Me.btnAceptar.Enabled = Not SoloLectura
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim nuevo As Boolean = (Length(IDCheque) = 0)
        If nuevo Then IDCheque = AdminData.GetAutoNumeric
        Dim cmd As System.Data.Common.DbCommand = AdminData.GetCommand()
        If nuevo Then
            cmd.CommandText = "INSERT INTO tbCheque (IDCheque, NCheque, Banco, FechaCheque, Importe) VALUES (@id, @p0, @p1, @p2, @p3)"
        Else
            cmd.CommandText = "UPDATE tbCheque SET NCheque = @p0, Banco = @p1, FechaCheque = @p2, Importe = @p3 WHERE IDCheque = @id"
        End If
        AddParam(cmd, "@id", IDCheque)
        AddParam(cmd, "@p0", Me.txtNCheque.Text)
        AddParam(cmd, "@p1", Me.txtBanco.Text)
        AddParam(cmd, "@p2", Me.txtFechaCheque.Value.Date)
        AddParam(cmd, "@p3", CDbl(Nz(Val(Me.txtImporte.Text), 0)))
        AdminData.Execute(cmd)
        VincularCobros("IDCheque", IDCheque, IDCobros)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
