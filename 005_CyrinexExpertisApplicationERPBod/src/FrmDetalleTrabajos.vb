''' <summary>
''' A work's detail, opened from the vineyard projects' works tree: its code, description,
''' planned quantity and text, changed and saved to the work (ObraTrabajo) on Aceptar.
''' </summary>
Public Class FrmDetalleTrabajos
    Inherits Cyrinex.Expertis.Application.ERP.Obras.DialogoObra

    Public ReadOnly txtCodTrabajo As New System.Windows.Forms.TextBox
    Public ReadOnly txtDescTrabajo As New System.Windows.Forms.TextBox
    Public ReadOnly txtQPrev As New System.Windows.Forms.TextBox
    Public ReadOnly txtTexto As New System.Windows.Forms.TextBox

    Public Sub New()
        MyBase.New()
        Me.Text = "Detalle del Trabajo"
        txtCodTrabajo.ReadOnly = True
        txtTexto.Multiline = True
        txtTexto.Height = 80
        AddCampo("Código", "txtCodTrabajo", txtCodTrabajo)
        AddCampo("Descripción", "txtDescTrabajo", txtDescTrabajo)
        AddCampo("Cantidad prevista", "txtQPrev", txtQPrev)
        AddCampo("Texto", "txtTexto", txtTexto)
    End Sub

    ''' <summary>
    ''' Shows the work and, on Aceptar, saves what was changed. Returns whether it was saved.
    ''' </summary>
    Public Function AbrirDetalleTrabajos(ByVal IDTrabajo As Integer, ByVal CodTrabajo As String, ByVal parametros As BusinessData) As Boolean
        Dim oTrabajo As New Cyrinex.Expertis.Business.Obra.ObraTrabajo
        Dim dt As DataTable = oTrabajo.Filter(New NumberFilterItem("IDTrabajo", IDTrabajo))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
        Dim dr As DataRow = dt.Rows(0)
        txtCodTrabajo.Text = CodTrabajo
        txtDescTrabajo.Text = dr("DescTrabajo") & String.Empty
        txtQPrev.Text = Nz(dr("QPrev"), 0)
        txtTexto.Text = dr("Texto") & String.Empty
        If Me.ShowDialog() <> DialogResult.OK Then Return False
        dr("DescTrabajo") = txtDescTrabajo.Text
        dr("QPrev") = Numero(txtQPrev)
        dr("Texto") = txtTexto.Text
        oTrabajo.Update(dt)
        Return True
    End Function

End Class
