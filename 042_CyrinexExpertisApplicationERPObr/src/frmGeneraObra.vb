''' <summary>
''' The new project of a budget (MntoObraPresup, "Convertir Presupuesto en Proyecto"): the counter
''' of the project's number (advEntidadContador of ObraCabecera) or the number itself, and the
''' project's class. Aceptar closes it with OK, Cancelar with Cancel.
''' </summary>
Public Class frmGeneraObra
    Inherits System.Windows.Forms.Form

    Friend WithEvents AdvContador As New Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtNObra As New Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxIDClase As New Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmdAceptar As New System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "Generar Proyecto"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(340, 140)
        Dim y As Integer = 12
        For Each par As Object() In New Object()() {New Object() {"Contador", AdvContador}, New Object() {"Nº Proyecto", txtNObra}, New Object() {"Clase", cbxIDClase}}
            Dim lbl As New System.Windows.Forms.Label
            lbl.Text = CStr(par(0)) : lbl.SetBounds(12, y + 3, 90, 20)
            Dim c As Control = DirectCast(par(1), Control)
            c.SetBounds(108, y, 220, 23)
            Me.Controls.Add(lbl) : Me.Controls.Add(c)
            y += 30
        Next
        AdvContador.Name = "AdvContador"
        AdvContador.EntityName = "Contador"
        AdvContador.ViewName = "advEntidadContador"
        AdvContador.SecondaryDataFields = "IDContador"
        txtNObra.Name = "txtNObra"
        cbxIDClase.Name = "cbxIDClase"
        cbxIDClase.DataSource = New EnumData("enumClaseObra")
        cbxIDClase.Value = enumClaseObra.Proyecto
        cmdAceptar.SetBounds(152, 104, 84, 26) : cmdAceptar.Text = "Aceptar" : cmdAceptar.DialogResult = DialogResult.OK
        cmdCancelar.SetBounds(244, 104, 84, 26) : cmdCancelar.Text = "Cancelar" : cmdCancelar.DialogResult = DialogResult.Cancel
        Me.AcceptButton = cmdAceptar
        Me.CancelButton = cmdCancelar
        Me.Controls.Add(cmdAceptar) : Me.Controls.Add(cmdCancelar)
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("Entidad", "ObraCabecera"))
    End Sub

End Class
