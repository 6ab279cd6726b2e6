Imports Cyrinex.Expertis.Business.Obra

''' <summary>
''' A new increment line of a project's works: a percentage over the works it applies to (its code,
''' description and percentage). The row returned has the works' view's columns
''' (parametros("ViewName")) and its own key; the screen adds it to its works.
''' </summary>
Public Class frmAddTrabajosIncremento
    Inherits DialogoObra

    Public ReadOnly txtCodTrabajo As New System.Windows.Forms.TextBox
    Public ReadOnly txtDescTrabajo As New System.Windows.Forms.TextBox
    Public ReadOnly txtIncremento As New System.Windows.Forms.TextBox

    Public Sub New()
        MyBase.New()
        Me.Text = "Nuevo Incremento"
        AddCampo("Código", "txtCodTrabajo", txtCodTrabajo)
        AddCampo("Descripción", "txtDescTrabajo", txtDescTrabajo)
        AddCampo("% Incremento", "txtIncremento", txtIncremento)
    End Sub

    Public Function AbrirAltaTrabajos(ByVal IDObra As Integer, ByVal IDTipoObra As String, ByVal IDUDMedida As String, ByVal NumeroPedido As String, _
                                      ByVal IDTipoTrabajo As String, ByVal IDSubTipoTrabajo As String, ByVal IDSubSubTipoTrabajo As String, _
                                      ByVal IDTrabajo As Integer, ByVal NoAcumular As Boolean, ByVal IDCliente As String, _
                                      ByVal parametros As BusinessData) As DataRow
        txtCodTrabajo.Text = IIf(Length(parametros("CodTrabajo")) > 0, parametros("CodTrabajo"), IDTipoTrabajo & IDSubTipoTrabajo & IDSubSubTipoTrabajo)
        If Me.ShowDialog() <> DialogResult.OK Then Return Nothing
        If Length(txtCodTrabajo.Text) = 0 OrElse Length(txtDescTrabajo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El código y la descripción del trabajo son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End If
        Dim dt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter(CStr(parametros("ViewName")), New NumberFilterItem("IDTrabajo", -1))
        Dim drNuevo As DataRow = dt.NewRow
        drNuevo("IDTrabajo") = New ObraTrabajo().AddNewForm().Rows(0)("IDTrabajo")
        drNuevo("IDObra") = IDObra
        drNuevo("CodTrabajo") = txtCodTrabajo.Text
        drNuevo("DescTrabajo") = txtDescTrabajo.Text
        If Length(parametros("IDTrabajoPadre")) > 0 Then drNuevo("IDTrabajoPadre") = parametros("IDTrabajoPadre")
        drNuevo("IDTipoObra") = IDTipoObra
        If Length(IDTipoTrabajo) > 0 Then drNuevo("IDTipoTrabajo") = IDTipoTrabajo
        If Length(IDSubTipoTrabajo) > 0 Then drNuevo("IDSubTipoTrabajo") = IDSubTipoTrabajo
        If Length(NumeroPedido) > 0 Then drNuevo("NumeroPedido") = NumeroPedido
        drNuevo("PorcIncrDecrPerido") = Numero(txtIncremento)
        drNuevo("QPrev") = 1
        drNuevo("Facturable") = Length(IDCliente) > 0
        drNuevo("NoAcumular") = NoAcumular
        drNuevo("TipoLinea") = CInt(enumTipoLineaTrabajo.Incremento)
        drNuevo("Estado") = CInt(enumotEstado.Pendiente)
        Return drNuevo
    End Function

End Class
