Imports Cyrinex.Expertis.Business.Obra

''' <summary>
''' A new certification of a project: its number (the next one), date, description and type (fixed
''' when the screen's certification tab gives it). It is created with its works' lines
''' (ObraCertificacion.NuevaCertificacion).
''' </summary>
Public Class frmAddCertificacion
    Inherits DialogoObra

    Public ReadOnly txtNCertificacion As New System.Windows.Forms.TextBox
    Public ReadOnly dtpFecha As New DateTimePicker
    Public ReadOnly txtDescCertificacion As New System.Windows.Forms.TextBox
    Public ReadOnly cmbTipoCertificacion As New System.Windows.Forms.ComboBox

    Public Sub New()
        MyBase.New()
        Me.Text = "Nueva Certificación"
        cmbTipoCertificacion.DropDownStyle = ComboBoxStyle.DropDownList
        cmbTipoCertificacion.DataSource = New EnumData("enumTipoCertificacion").EnumView
        cmbTipoCertificacion.ValueMember = "Value"
        cmbTipoCertificacion.DisplayMember = "Text"
        AddCampo("Nº Certificación", "txtNCertificacion", txtNCertificacion)
        AddCampo("Fecha", "dtpFecha", dtpFecha)
        AddCampo("Descripción", "txtDescCertificacion", txtDescCertificacion)
        AddCampo("Tipo", "cmbTipoCertificacion", cmbTipoCertificacion)
    End Sub

    ''' <summary>Asks for the certification and creates it; False when cancelled or not valid.</summary>
    Public Function AbrirAltaCertificacion(ByVal IDObra As Integer, ByVal TipoCertificacion As enumTipoCertificacion, ByVal blnTipoFijo As Boolean) As Boolean
        Dim dt As DataTable = New ObraCertificacion().Filter(New NumberFilterItem("IDObra", IDObra), , "NCertificacion")
        Dim intN As Integer = 1
        For Each dr As DataRow In dt.Rows
            If Nz(dr("NCertificacion"), 0) >= intN Then intN = CInt(dr("NCertificacion")) + 1
        Next
        txtNCertificacion.Text = CStr(intN)
        dtpFecha.Value = Date.Today
        If TipoCertificacion <> enumTipoCertificacion.enCertNinguno Then cmbTipoCertificacion.SelectedValue = CInt(TipoCertificacion)
        cmbTipoCertificacion.Enabled = Not blnTipoFijo
        If Me.ShowDialog() <> DialogResult.OK Then Return False

        Dim intNCertificacion As Integer
        If Not Integer.TryParse(txtNCertificacion.Text, intNCertificacion) OrElse intNCertificacion <= 0 Then
            ExpertisApp.GenerateMessage("El número de la certificación no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If dt.Select("NCertificacion = " & intNCertificacion).Length > 0 Then
            ExpertisApp.GenerateMessage("Ya existe la certificación | en el proyecto.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, intNCertificacion)
            Return False
        End If
        Dim intTipo As Integer = CInt(Nz(cmbTipoCertificacion.SelectedValue, CInt(enumTipoCertificacion.Realizada)))
        Dim datos As New ObraCertificacion.dataNuevaCertificacion(IDObra, intNCertificacion, dtpFecha.Value.Date, txtDescCertificacion.Text, 0, intTipo)
        ExpertisApp.ExecuteTask(Of ObraCertificacion.dataNuevaCertificacion)(AddressOf ObraCertificacion.NuevaCertificacion, datos)
        Return True
    End Function

End Class
