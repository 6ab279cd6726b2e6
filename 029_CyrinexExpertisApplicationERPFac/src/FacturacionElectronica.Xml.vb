Partial Public Class FacturacionElectronica

    ''' <summary>
    ''' Batch generation (036's invoice printing) of the Facturae XML of the rows whose customer
    ''' allows it (StrCampoFacturaElec: Facturae or both) and that have no XML yet, signed and mailed
    ''' as IntOpcionGen says (FirmaGeneracion); the fields of the key, the address and the number
    ''' are the ones given. Its log is shown at the end.
    ''' </summary>
    Public Shared Sub GenerarFirmarEnviarFacturaXML(ByVal DtDatos As DataTable, ByVal StrCampoPrimaryKey As String, ByVal StrCampoMail As String, _
                                                    ByVal StrCampoFactura As String, ByVal StrCampoFacturaElec As String, _
                                                    ByVal IntOpcionGen As Integer)
        Dim facturas As DataTable = DtDatos.Clone
        For Each dr As DataRow In DtDatos.Rows
            Dim permiso As Integer = CInt(Nz(dr(StrCampoFacturaElec), 0))
            If (permiso = enumPermisoFactElec.PermisoFacturae OrElse permiso = enumPermisoFactElec.PermisoAmbos) _
               AndAlso Length(dr("DirecFacturaXML")) = 0 Then
                facturas.ImportRow(dr)
            End If
        Next
        If facturas.Rows.Count = 0 Then Exit Sub

        ' The generator reads the invoice's key, address and number by their own names.
        For Each campo As String() In New String()() {New String() {StrCampoPrimaryKey, "IDFactura"}, New String() {StrCampoMail, "Email"}, New String() {StrCampoFactura, "NFactura"}}
            If Not facturas.Columns.Contains(campo(1)) Then
                facturas.Columns.Add(campo(1), facturas.Columns(campo(0)).DataType)
                For Each dr As DataRow In facturas.Rows
                    dr(campo(1)) = dr(campo(0))
                Next
            End If
        Next

        Dim log As New Business.General.LogProcess
        FacturacionElectronicaXml.GenerarFirmarEnviarFacturaXML(log, facturas, IntOpcionGen)
        FacturacionElectronicaGeneral.MostrarLog(FacturacionElectronicaGeneral.TratarGenerarFacturasXmlLog(log))
    End Sub

End Class
