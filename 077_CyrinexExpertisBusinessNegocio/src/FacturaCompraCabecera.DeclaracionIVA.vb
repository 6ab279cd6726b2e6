Partial Public Class FacturaCompraCabecera

    ''' <summary>
    ''' The purchase invoices of one VAT declaration (year and number), optionally of one invoice
    ''' counter, get their VAT register number (NFacturaIVA) again from PrimerNumero on, in order of
    ''' date and number (PorFecha) or of number alone.
    ''' </summary>
    <Serializable()> Public Class DataRenumerarNFacturaIVA
        Public AñoDeclaracionIVA As Integer
        Public NDeclaracionIVA As Integer
        Public PorFecha As Boolean
        Public PrimerNumero As Integer
        Public IDContador As String

        Public Sub New(ByVal AñoDeclaracionIVA As Integer, ByVal NDeclaracionIVA As Integer, ByVal PorFecha As Boolean, ByVal PrimerNumero As Integer, Optional ByVal IDContador As String = Nothing)
            Me.AñoDeclaracionIVA = AñoDeclaracionIVA
            Me.NDeclaracionIVA = NDeclaracionIVA
            Me.PorFecha = PorFecha
            Me.PrimerNumero = PrimerNumero
            Me.IDContador = IDContador
        End Sub
    End Class

    <Task()> Public Shared Sub RenumerarNFacturaIVA(ByVal data As DataRenumerarNFacturaIVA, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New NumberFilterItem("AñoDeclaracionIVA", data.AñoDeclaracionIVA))
        f.Add(New NumberFilterItem("NDeclaracionIVA", data.NDeclaracionIVA))
        If Length(data.IDContador) > 0 Then f.Add(New StringFilterItem("IDContador", data.IDContador))
        Dim strOrden As String = "NFactura"
        If data.PorFecha Then strOrden = "FechaFactura, NFactura"
        Dim dt As DataTable = New FacturaCompraCabecera().Filter(f, strOrden)
        Dim intNumero As Integer = data.PrimerNumero
        For Each dr As DataRow In dt.Rows
            dr("NFacturaIVA") = intNumero
            intNumero += 1
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>The renumbering of the screens' dialog, for the invoices of one counter.</summary>
    Public Sub RenumerarNFacturaIVA(ByVal AñoDeclaracionIVA As Integer, ByVal NDeclaracionIVA As Integer, ByVal PorFecha As Boolean, ByVal PrimerNumero As Integer, ByVal IDContador As String)
        ProcessServer.ExecuteTask(Of DataRenumerarNFacturaIVA)(AddressOf RenumerarNFacturaIVA, New DataRenumerarNFacturaIVA(AñoDeclaracionIVA, NDeclaracionIVA, PorFecha, PrimerNumero, IDContador), New ServiceProvider)
    End Sub

    ''' <summary>The VAT declarations the purchase invoices were given (number and year, one row each).</summary>
    Public Function ObtenerDatosDeclaracionIVACompra() As DataTable
        Dim f As New Filter
        f.Add(New IsNullFilterItem("NDeclaracionIVA", False))
        Return New DataEngine().Filter("tbFacturaCompraCabecera", f, "DISTINCT NDeclaracionIVA, AñoDeclaracionIVA", "AñoDeclaracionIVA, NDeclaracionIVA")
    End Function

    ''' <summary>
    ''' The VAT declarations of the intra-community purchase (EsCompra) or sales invoices: those of a
    ''' supplier or customer whose country is a foreign member of the EU (tbMaestroPais CEE).
    ''' </summary>
    Public Function ObtenerDatosDeclaracionCompraIntracom(ByVal EsCompra As Boolean) As DataTable
        Dim f As New Filter
        f.Add(New IsNullFilterItem("NDeclaracionIVA", False))
        f.Add(New BooleanFilterItem("CEE", True))
        Dim strVista As String = "vNegIvaVentaIntracomunitaria"
        If EsCompra Then strVista = "vNegIvaCompraIntracomunitaria"
        Return New DataEngine().Filter(strVista, f, "DISTINCT NDeclaracionIVA, AñoDeclaracionIVA", "AñoDeclaracionIVA, NDeclaracionIVA")
    End Function

    ''' <summary>
    ''' The purchase (EsCompra) or sales invoices the screen checked and saved under the process
    ''' (DataEngine.SaveServerChecks: xNumericCheck), which its dialog gives a declaration.
    ''' </summary>
    Public Function ObtenerRegistrosMarcadosIVASCompras(ByVal IDProceso As Guid, ByVal EsCompra As Boolean) As DataTable
        Dim dtMarcas As DataTable = New DataEngine().Filter("xNumericCheck", New GuidFilterItem("IDProcess", IDProceso), "IDEnlace")
        Dim ids As New List(Of Object)
        For Each dr As DataRow In dtMarcas.Rows
            If Not ids.Contains(dr("IDEnlace")) Then ids.Add(dr("IDEnlace"))
        Next
        Dim bo As BusinessHelper = Me
        If Not EsCompra Then bo = New FacturaVentaCabecera
        If ids.Count = 0 Then Return bo.Filter(New NumberFilterItem("IDFactura", FilterOperator.Equal, -1))
        Return bo.Filter(New InListFilterItem("IDFactura", ids.ToArray, FilterType.Numeric))
    End Function

    ''' <summary>
    ''' The intra-community VAT and the VAT differences screens serve purchases and sales with one
    ''' form: the sales program (by its alias: CIIVAVINTRA, CIIVAVDIF) opens it on the sales invoices,
    ''' any other on the purchase ones. IDPrograma is the program the form was opened as (its Name).
    ''' </summary>
    Public Function EsOrigenCompraCompraIntracom(ByVal IDPrograma As Guid) As Boolean
        Return Not EsPrograma(IDPrograma, "CIIVAVINTRA")
    End Function

    Public Function EsOrigenCompraConsultaDiferencias(ByVal IDPrograma As Guid) As Boolean
        Return Not EsPrograma(IDPrograma, "CIIVAVDIF")
    End Function

    Private Shared Function EsPrograma(ByVal IDPrograma As Guid, ByVal [Alias] As String) As Boolean
        Dim dt As DataTable = New DataEngine().Filter("xProgram", New GuidFilterItem("IDPrograma", IDPrograma), "Alias")
        Return dt.Rows.Count > 0 AndAlso String.Equals(CStr(dt.Rows(0)("Alias") & String.Empty), [Alias], StringComparison.OrdinalIgnoreCase)
    End Function

End Class
