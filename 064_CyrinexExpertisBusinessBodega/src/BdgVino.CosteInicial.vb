''' <summary>
''' A wine's initial unit cost (005 BdgCICosteElaboracion's "Coste Unitario Inicial"): the cost a wine is
''' taken to have on a date, kept in the cost history as its initial cost (concept CUI); 064 BdgCosteVino
''' counts it, the latest up to its date, as the wine's own initial cost.
''' </summary>
Partial Public Class BdgVino

    Public Const cnConceptoCosteUnitarioInicial As String = "CUI"

    <Serializable()> Public Class StCrearCosteUnitarioInicial
        Public Fecha As Date
        Public Coste As Double
        Public Vinos As DataTable
        Public Sub New(ByVal Fecha As Date, ByVal Coste As Double, ByVal Vinos As DataTable)
            Me.Fecha = Fecha
            Me.Coste = Coste
            Me.Vinos = Vinos
        End Sub
    End Class

    ''' <summary>Each checked row's wine gets the unit cost on the date, for the quantity its deposits hold now.</summary>
    <Task()> Public Shared Function CrearCosteUnitarioInicial(ByVal data As StCrearCosteUnitarioInicial, ByVal services As ServiceProvider) As Object
        Dim hVino As New BdgHistoricoCosteArticuloVino
        Dim hIni As New BdgHistoricoCosteArticuloVinoInicial
        Dim dtVino As DataTable = hVino.AddNew
        Dim dtIni As DataTable = hIni.AddNew
        For Each IDVino As Guid In VinosMarcados(data.Vinos)
            Dim v As DataTable = AdminData.GetData("tbBdgVino", New GuidFilterItem("IDVino", IDVino))
            If v.Rows.Count = 0 Then Continue For
            Dim cantidad As Double = BdgExplosionVino.CantidadVino(IDVino)
            Dim id As Guid = Guid.NewGuid
            Dim r As DataRow = dtVino.NewRow
            r("IDCosteArticuloVino") = id : r("FechaCalculo") = data.Fecha : r("IDVino") = IDVino
            r("IDArticulo") = v.Rows(0)("IDArticulo") : r("Lote") = v.Rows(0)("Lote") : r("IDDeposito") = v.Rows(0)("IDDeposito")
            r("IDAlmacen") = v.Rows(0)("IDAlmacen")
            r("Cantidad") = cantidad : r("CosteUnitario") = data.Coste : r("CosteTotal") = cantidad * data.Coste
            dtVino.Rows.Add(r)
            Dim d As DataRow = dtIni.NewRow
            d("IDCosteArticuloVinoInicial") = Guid.NewGuid : d("IDCosteArticuloVino") = id
            d("IDConceptoCoste") = cnConceptoCosteUnitarioInicial : d("Coste") = cantidad * data.Coste
            dtIni.Rows.Add(d)
        Next
        hVino.Update(dtVino)
        hIni.Update(dtIni)
        Return Nothing
    End Function

    ''' <summary>The checked rows' wines lose their initial unit costs (the history rows that hold them).</summary>
    <Task()> Public Shared Function BorrarCosteUnitarioInicial(ByVal data As DataTable, ByVal services As ServiceProvider) As Object
        Dim vinos As List(Of Guid) = VinosMarcados(data)
        If vinos.Count = 0 Then Return Nothing
        Dim ini As DataTable = New DataEngine().Filter("vBdgCosteVinoInicial", New InListFilterItem("IDVino", vinos.Cast(Of Object).ToArray, FilterType.Guid))
        If ini.Rows.Count = 0 Then Return Nothing
        Dim hIni As New BdgHistoricoCosteArticuloVinoInicial
        hIni.Delete(hIni.Filter(New InListFilterItem("IDCosteArticuloVinoInicial", ini.AsEnumerable.Select(Function(r) r("IDCosteArticuloVinoInicial")).ToArray, FilterType.Guid)))
        Dim hVino As New BdgHistoricoCosteArticuloVino
        hVino.Delete(hVino.Filter(New InListFilterItem("IDCosteArticuloVino", ini.AsEnumerable.Select(Function(r) r("IDCosteArticuloVino")).ToArray, FilterType.Guid)))
        Return Nothing
    End Function

    Friend Shared Function VinosMarcados(ByVal dt As DataTable) As List(Of Guid)
        Return (From r As DataRow In dt.Rows Where Length(r("IDVino")) > 0 AndAlso Not r("IDVino").Equals(Guid.Empty) Select CType(r("IDVino"), Guid)).Distinct.ToList
    End Function

End Class
