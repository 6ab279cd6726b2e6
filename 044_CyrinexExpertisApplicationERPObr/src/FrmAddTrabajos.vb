Imports Cyrinex.Expertis.Business.Obra

''' <summary>
''' A new work of a project: its code (the next one proposed, or its type's), description,
''' planned quantity, dates and whether it is billed. The row returned has the works' view's
''' columns (parametros("ViewName")) and its own key; the screen adds it to its works.
''' </summary>
Public Class FrmAddTrabajos
    Inherits DialogoObra

    Public ReadOnly txtCodTrabajo As New System.Windows.Forms.TextBox
    Public ReadOnly txtDescTrabajo As New System.Windows.Forms.TextBox
    Public ReadOnly txtQPrev As New System.Windows.Forms.TextBox
    Public ReadOnly dtpFechaInicio As New DateTimePicker
    Public ReadOnly dtpFechaFin As New DateTimePicker
    Public ReadOnly chkFacturable As New System.Windows.Forms.CheckBox

    Public Sub New()
        MyBase.New()
        Me.Text = "Nuevo Trabajo"
        AddCampo("Código", "txtCodTrabajo", txtCodTrabajo)
        AddCampo("Descripción", "txtDescTrabajo", txtDescTrabajo)
        AddCampo("Cantidad prevista", "txtQPrev", txtQPrev)
        AddCampo("Fecha inicio", "dtpFechaInicio", dtpFechaInicio)
        AddCampo("Fecha fin", "dtpFechaFin", dtpFechaFin)
        AddCampo("Facturable", "chkFacturable", chkFacturable)
    End Sub

    Public Function AbrirAltaTrabajos(ByVal IDObra As Integer, ByVal IDTipoObra As String, ByVal IDUDMedida As String, ByVal NumeroPedido As String, _
                                      ByVal IDTipoTrabajo As String, ByVal IDSubTipoTrabajo As String, ByVal IDSubSubTipoTrabajo As String, _
                                      ByVal IDTrabajo As Integer, ByVal NoAcumular As Boolean, ByVal GestionConstructoras As Boolean, _
                                      ByVal parametros As BusinessData, Optional ByVal IDMoneda As String = "", Optional ByVal Facturable As Boolean = False, _
                                      Optional ByVal FechaInicio As Date = Nothing, Optional ByVal FechaFin As Date = Nothing) As DataRow
        txtCodTrabajo.Text = IIf(Length(parametros("CodTrabajo")) > 0, parametros("CodTrabajo"), IDTipoTrabajo & IDSubTipoTrabajo & IDSubSubTipoTrabajo)
        txtQPrev.Text = "1"
        chkFacturable.Checked = Facturable
        dtpFechaInicio.Value = IIf(FechaInicio = Date.MinValue, Nz(parametros("FechaIniCab"), Date.Today), FechaInicio)
        dtpFechaFin.Value = IIf(FechaFin = Date.MinValue, Nz(parametros("FechaFinCab"), dtpFechaInicio.Value), FechaFin)
        If Me.ShowDialog() <> DialogResult.OK Then Return Nothing

        Dim IDTrabajoPadre As Object = parametros("IDTrabajoPadre")
        If Length(txtCodTrabajo.Text) = 0 OrElse Length(txtDescTrabajo.Text) = 0 Then
            ExpertisApp.GenerateMessage("El código y la descripción del trabajo son obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End If
        Dim dtHermanos As DataTable = parametros("dtTrabajos")
        If Not dtHermanos Is Nothing Then
            For Each dr As DataRow In dtHermanos.Rows
                If String.Equals(dr("CodTrabajo") & String.Empty, txtCodTrabajo.Text, StringComparison.OrdinalIgnoreCase) AndAlso _
                   Nz(dr("IDTrabajoPadre"), 0) = Nz(IDTrabajoPadre, 0) Then
                    ExpertisApp.GenerateMessage("Este Trabajo ya existe a ese nivel.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return Nothing
                End If
            Next
        End If

        Dim dt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter(CStr(parametros("ViewName")), New NumberFilterItem("IDTrabajo", -1))
        Dim drNuevo As DataRow = dt.NewRow
        drNuevo("IDTrabajo") = New ObraTrabajo().AddNewForm().Rows(0)("IDTrabajo")
        drNuevo("IDObra") = IDObra
        drNuevo("CodTrabajo") = txtCodTrabajo.Text
        drNuevo("DescTrabajo") = txtDescTrabajo.Text
        If Length(IDTrabajoPadre) > 0 Then drNuevo("IDTrabajoPadre") = IDTrabajoPadre
        drNuevo("IDTipoObra") = IDTipoObra
        If Length(IDTipoTrabajo) > 0 Then drNuevo("IDTipoTrabajo") = IDTipoTrabajo
        If Length(IDSubTipoTrabajo) > 0 Then drNuevo("IDSubTipoTrabajo") = IDSubTipoTrabajo
        If Length(IDSubSubTipoTrabajo) > 0 Then drNuevo("SubSubTipoTrabajo") = IDSubSubTipoTrabajo
        If Length(IDUDMedida) > 0 Then drNuevo("IDUDMedida") = IDUDMedida
        If Length(NumeroPedido) > 0 Then drNuevo("NumeroPedido") = NumeroPedido
        drNuevo("QPrev") = Numero(txtQPrev)
        drNuevo("FechaInicio") = dtpFechaInicio.Value.Date
        drNuevo("FechaFin") = dtpFechaFin.Value.Date
        drNuevo("Facturable") = chkFacturable.Checked
        drNuevo("NoAcumular") = NoAcumular
        drNuevo("TipoLinea") = CInt(enumTipoLineaTrabajo.Trabajo)
        drNuevo("Estado") = CInt(enumotEstado.Pendiente)
        Return drNuevo
    End Function

End Class
