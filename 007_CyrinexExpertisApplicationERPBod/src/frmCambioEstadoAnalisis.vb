''' <summary>
''' Changes the state of an analysis (IDAnalisisCab, tbBdgAnalisisCabecera.Estado) to one of
''' enumBdgEstadoAnalisisGen; on OK it is saved and IDEstadoAnalisis holds it.
''' </summary>
Public Class frmCambioEstadoAnalisis
    Inherits System.Windows.Forms.Form

    Public IDAnalisisCab As Object
    Public IDEstadoAnalisis As Integer?

    Friend WithEvents cmbEstado As New System.Windows.Forms.ComboBox
    Friend WithEvents btnAceptar As New System.Windows.Forms.Button
    Friend WithEvents btnCancelar As New System.Windows.Forms.Button

    Public Sub New()
        Text = "Cambiar Estado Análisis"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(260, 80)
        cmbEstado.DropDownStyle = ComboBoxStyle.DropDownList
        cmbEstado.SetBounds(12, 12, 236, 21)
        btnAceptar.Text = "Aceptar"
        btnAceptar.SetBounds(92, 45, 75, 23)
        btnCancelar.Text = "Cancelar"
        btnCancelar.DialogResult = DialogResult.Cancel
        btnCancelar.SetBounds(173, 45, 75, 23)
        Controls.AddRange(New Control() {cmbEstado, btnAceptar, btnCancelar})
        AcceptButton = btnAceptar
        CancelButton = btnCancelar
    End Sub

    Private Sub frmCambioEstadoAnalisis_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        cmbEstado.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumBdgEstadoAnalisisGen")
        cmbEstado.DisplayMember = "Text"
        cmbEstado.ValueMember = "Value"
        Dim dt As DataTable = New BdgAnalisisCabecera().SelOnPrimaryKey(IDAnalisisCab)
        If dt.Rows.Count > 0 AndAlso Length(dt.Rows(0)("Estado")) > 0 Then cmbEstado.SelectedValue = CInt(dt.Rows(0)("Estado"))
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        If cmbEstado.SelectedValue Is Nothing Then Exit Sub
        Dim bo As New BdgAnalisisCabecera
        Dim dt As DataTable = bo.SelOnPrimaryKey(IDAnalisisCab)
        If dt.Rows.Count = 0 Then Exit Sub
        IDEstadoAnalisis = CInt(cmbEstado.SelectedValue)
        dt.Rows(0)("Estado") = IDEstadoAnalisis
        bo.Update(dt)
        DialogResult = DialogResult.OK
    End Sub
End Class
