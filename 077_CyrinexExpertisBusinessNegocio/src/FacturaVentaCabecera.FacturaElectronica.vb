Partial Public Class FacturaVentaCabecera

    ''' <summary>
    ''' Where an electronic invoice's file went (029): the invoices (DtFact, their IDFactura), the
    ''' column of the file's path (StrCampoDirec: DirecFacturaPDF or DirecFacturaXML) and the path
    ''' (StrRuta), the column of the address it was mailed to (StrCampoCorreo) and that address
    ''' (StrCorreo).
    ''' </summary>
    <Serializable()> Public Class DirectFactElecInfo
        Public DtFact As DataTable
        Public StrCampoDirec As String
        Public StrRuta As String
        Public StrCampoCorreo As String
        Public StrCorreo As String
    End Class

    ''' <summary>Stores the file's path, and the address when one is given, on each invoice of data.DtFact.</summary>
    <Task()> Public Shared Sub ActualizarDirecFactElec(ByVal data As DirectFactElecInfo, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.DtFact Is Nothing OrElse data.DtFact.Rows.Count = 0 Then Exit Sub
        Dim ids As New List(Of Object)
        For Each dr As DataRow In data.DtFact.Rows
            If Not dr.IsNull("IDFactura") Then ids.Add(dr("IDFactura"))
        Next
        If ids.Count = 0 Then Exit Sub
        Dim dt As DataTable = New FacturaVentaCabecera().Filter(New InListFilterItem("IDFactura", ids.ToArray, FilterType.Numeric))
        For Each dr As DataRow In dt.Rows
            dr(data.StrCampoDirec) = data.StrRuta
            If Length(data.StrCampoCorreo) > 0 AndAlso Length(data.StrCorreo) > 0 Then dr(data.StrCampoCorreo) = data.StrCorreo
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>The invoice no longer has its PDF electronic invoice: its path and the address it was mailed to are cleared.</summary>
    <Task()> Public Shared Sub QuitarFacturaElectronica(ByVal data As Integer, ByVal services As ServiceProvider)
        Dim dt As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(data)
        For Each dr As DataRow In dt.Rows
            dr("DirecFacturaPDF") = DBNull.Value
            dr("DirecCorreoPDF") = DBNull.Value
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>The invoice no longer has its Facturae XML electronic invoice: its path is cleared.</summary>
    <Task()> Public Shared Sub QuitarFacturaElectronicaXML(ByVal data As Integer, ByVal services As ServiceProvider)
        Dim dt As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(data)
        For Each dr As DataRow In dt.Rows
            dr("DirecFacturaXML") = DBNull.Value
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub

End Class
