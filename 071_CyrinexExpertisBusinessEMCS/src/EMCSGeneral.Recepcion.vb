Partial Public Class EMCSGeneral

    ''' <summary>
    ''' Keeps what the consignee certified on the DAA once the agency has accepted it: the date,
    ''' global conclusion and complementary information of the receipt on the header, and each
    ''' line's shortage or excess (negative for a shortage), refused quantity and reason.
    ''' </summary>
    <Task()> Public Shared Sub GuardarCertificadoRecepcion(ByVal data As DataCertificadoRecepcionMercancias, ByVal services As ServiceProvider)
        If data Is Nothing Then Exit Sub

        Dim cab As New BdgDAACabecera
        Dim dtCab As DataTable = cab.SelOnPrimaryKey(data.IDDAA)
        If dtCab Is Nothing OrElse dtCab.Rows.Count = 0 Then Exit Sub
        dtCab.Rows(0)("FechaRecepcion") = data.FechaRecepcion
        dtCab.Rows(0)("ResultadoRecepcion") = IIf(Length(data.ResultadoRecepcion) > 0, data.ResultadoRecepcion, DBNull.Value)
        dtCab.Rows(0)("InformacionComplementaria") = IIf(Length(data.InformacionComplementaria) > 0, data.InformacionComplementaria, DBNull.Value)

        Dim lin As New BdgDAALinea
        Dim dtLin As DataTable = lin.Filter(New GuidFilterItem("IDDaa", data.IDDAA))
        If Not data.Lineas Is Nothing Then
            For Each certif As DataRow In data.Lineas.Rows
                If certif.RowState = DataRowState.Deleted Then Continue For
                For Each linea As DataRow In dtLin.Select("IDDaaLinea = '" & certif("IDDaaLinea").ToString & "'")
                    If Length(certif("IndicadorExcesoDefecto")) > 0 Then
                        Dim cantidad As Double = Math.Abs(CDbl(Nz(certif("QExcesoFalta"), 0)))
                        If CInt(certif("IndicadorExcesoDefecto")) = enumEMCSIndicadorExcesoDefecto.Defecto Then cantidad = -cantidad
                        linea("QExcesoFalta") = cantidad
                    Else
                        linea("QExcesoFalta") = DBNull.Value
                    End If
                    linea("QRechazada") = IIf(Nz(certif("QRechazada"), 0) > 0, certif("QRechazada"), DBNull.Value)
                    linea("RazonInsatisfaccion") = IIf(Length(certif("RazonInsatisfaccion")) > 0, certif("RazonInsatisfaccion"), DBNull.Value)
                Next
            Next
        End If

        AdminData.BeginTx()
        Try
            cab.Update(dtCab)
            lin.Update(dtLin)
            AdminData.CommitTx(True)
        Catch ex As Exception
            AdminData.RollBackTx()
            Throw
        End Try
    End Sub

End Class
