' The agency's stand-in for a fixture: started on a free port with the service settings pointed at
' it, the message files in a folder of the run, and the test certificate the screens present and
' sign with, made at run time and put in the user's store as a trusted one (found by its serial number
' among the valid ones, as the parameter EMCSCERTSN names it); all undone at the end.
Public NotInheritable Class Agencia
    Implements IDisposable

    Public ReadOnly Servidor As ServidorEmcs
    Private ReadOnly mCarpeta As String
    Private mCertificado As X509Certificate2
    ''' <summary>Why Mono here does not take the test certificate as valid, or Nothing.</summary>
    Public ReadOnly SinConfianza As String

    Public Sub New(Optional ByVal conCertificado As Boolean = False)
        Servidor = New ServidorEmcs()
        Servidor.Start()
        Dim codigos As New EMCSCodigos
        Dim dt As DataTable = codigos.Filter(New FilterItem("TipoCodigo", -1))
        For Each dr As DataRow In dt.Rows
            If dr("IDCodigo").ToString.StartsWith("Ie815") Then dr("DescCodigo") = Servidor.UrlOperacion("Ie815V32")
            If dr("IDCodigo").ToString.StartsWith("Ie810") Then dr("DescCodigo") = Servidor.UrlOperacion("Ie810V32")
            If dr("IDCodigo").ToString.StartsWith("Ie818") Then dr("DescCodigo") = Servidor.UrlOperacion("Ie818V32")
            If dr("IDCodigo").ToString.StartsWith("Ie115") Then dr("DescCodigo") = Servidor.UrlOperacion("Ie115V1")
            If dr("IDCodigo").ToString.StartsWith("Ie110") Then dr("DescCodigo") = Servidor.UrlOperacion("Ie110V1")
            If dr("IDCodigo").ToString.StartsWith("Ie118") Then dr("DescCodigo") = Servidor.UrlOperacion("Ie118V1")
        Next
        codigos.Update(dt)
        mCarpeta = IO.Path.Combine(IO.Path.GetTempPath(), "emcs-" & Guid.NewGuid.ToString("N"))
        Dim param As New EMCSParametro
        param.ActualizarValor("EMCSRUTPRO", mCarpeta)
        If conCertificado Then
            mCertificado = CertificadoPrueba.Crear("B00000071", "Bodegas Prueba EMCS")
            CertificadoPrueba.Instalar(mCertificado)
            SinConfianza = CertificadoPrueba.SinConfianza(mCertificado)
            param.EMCSActualizarSerialNumberCertificate(mCertificado.SerialNumber)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Servidor.Dispose()
        If Not mCertificado Is Nothing Then
            CertificadoPrueba.Quitar(mCertificado)
            Dim param As New EMCSParametro
            param.EMCSActualizarSerialNumberCertificate(String.Empty)
        End If
        If IO.Directory.Exists(mCarpeta) Then IO.Directory.Delete(mCarpeta, True)
    End Sub

    ' A new document like a seeded e-DA (the intra-community one unless another is named), under its
    ' own number (the agency refuses a local reference its consignor already sent), with its line;
    ' saved through its business objects.
    Public Shared Function NuevoDAA(ByVal ndaa As String, Optional ByVal modelo As String = "e7100000-0000-0000-0000-000000000001") As Guid
        Dim modeloID As New Guid(modelo)
        Dim cab As New BdgDAACabecera
        Dim origen As DataTable = cab.SelOnPrimaryKey(modeloID)
        Dim dt As DataTable = origen.Clone
        Dim dr As DataRow = dt.NewRow
        dr.ItemArray = origen.Rows(0).ItemArray
        Dim id As Guid = Guid.NewGuid
        dr("IDDaa") = id
        dr("NDaa") = ndaa
        dt.Rows.Add(dr)
        cab.Update(dt)

        Dim lin As New BdgDAALinea
        Dim lineas As DataTable = lin.Filter(New FilterItem("IDDaa", modeloID))
        Dim nuevas As DataTable = lineas.Clone
        For Each l As DataRow In lineas.Rows
            Dim n As DataRow = nuevas.NewRow
            n.ItemArray = l.ItemArray
            n("IDDaaLinea") = Guid.NewGuid
            n("IDDaa") = id
            nuevas.Rows.Add(n)
        Next
        lin.Update(nuevas)
        Return id
    End Function
End Class
