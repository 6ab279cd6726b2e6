''' <summary>
''' What the consignee certifies on receiving the goods of a DAA (IE118 internal, IE818
''' intra-community): the date of arrival, the global conclusion of the receipt (code of the
''' agency's list), complementary information, the destination's tax authority (internal only),
''' and, per line, any shortage or excess (indicator E excess / S shortage and its quantity), the
''' quantity refused and the reason of an unsatisfactory receipt. Lineas holds the lines as the
''' receipt form's grid has them: IDDaaLinea, NumeroRegistro, EpigrafeProducto,
''' IndicadorExcesoDefecto (enumEMCSIndicadorExcesoDefecto, empty for none), QExcesoFalta,
''' QRechazada and RazonInsatisfaccion.
''' </summary>
<Serializable()>
Public Class DataCertificadoRecepcionMercancias
    Public IDDAA As Guid
    Public FechaRecepcion As Date
    Public ResultadoRecepcion As String
    Public InformacionComplementaria As String
    Public AutoridadFiscalDestino As String
    Public Lineas As DataTable

    Public Sub New(ByVal IDDAA As Guid, ByVal FechaRecepcion As Date, ByVal ResultadoRecepcion As String, ByVal InformacionComplementaria As String, ByVal AutoridadFiscalDestino As String, ByVal Lineas As DataTable)
        Me.IDDAA = IDDAA
        Me.FechaRecepcion = FechaRecepcion
        Me.ResultadoRecepcion = ResultadoRecepcion
        Me.InformacionComplementaria = InformacionComplementaria
        Me.AutoridadFiscalDestino = AutoridadFiscalDestino
        Me.Lineas = Lineas
    End Sub
End Class
