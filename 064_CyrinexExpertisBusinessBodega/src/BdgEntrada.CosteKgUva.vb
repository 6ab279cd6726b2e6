''' <summary>
''' The grape cost of the intakes (CosteKgUva), typed from 005's BdgCICosteEntradaUva or worked out from a
''' vineyard project (BdgCIObraFinca): the project's real cost (tbObraCabecera.ImpRealA) over the kilos its
''' vineyard delivered within the project's dates (the intakes' vineyard lines, vBdgCIObraFincaEntrada),
''' written to those intakes as calculated (CosteKgUvaCalculada).
''' </summary>
Partial Public Class BdgEntrada

    ''' <summary>The checked intakes and the cost per kg the automatic change gives them.</summary>
    <Serializable()> Public Class StTratarEntradaUvaAuto
        Public Entradas As DataTable
        Public Coste As Double

        Public Sub New(ByVal Entradas As DataTable, ByVal Coste As Double)
            Me.Entradas = Entradas
            Me.Coste = Coste
        End Sub
    End Class

    ''' <summary>Each checked vineyard project (IDObra): its cost per kg written to its vineyard's intakes as calculated.</summary>
    <Task()> Public Shared Sub AccioncalcularCosteKgMasivo(ByVal data As DataTable, ByVal services As ServiceProvider)
        For Each dr As DataRow In data.Rows
            Dim lineas As DataTable = LineasObra(dr("IDObra"))
            Dim coste As Double = CosteKgObra(lineas)
            For Each IDEntrada As Object In (From l As DataRow In lineas.Rows Select l("IDEntrada")).Distinct()
                GuardarCosteKg(IDEntrada, coste, True)
            Next
        Next
    End Sub

    ''' <summary>The checked intakes not calculated from a project take the cost typed in the dialog.</summary>
    <Task()> Public Shared Sub TratarEntradaUvaAutomatica(ByVal data As StTratarEntradaUvaAuto, ByVal services As ServiceProvider)
        For Each dr As DataRow In data.Entradas.Rows
            If Not Calculada(dr) Then GuardarCosteKg(dr("IDEntrada"), data.Coste, False)
        Next
    End Sub

    ''' <summary>The checked intakes not calculated from a project take the cost typed in their row (the check field CantidadMarca1).</summary>
    <Task()> Public Shared Sub TratarEntradaUvaManual(ByVal data As DataTable, ByVal services As ServiceProvider)
        For Each dr As DataRow In data.Rows
            If Not Calculada(dr) Then GuardarCosteKg(dr("IDEntrada"), CDbl(Nz(dr("CantidadMarca1"), 0)), False)
        Next
    End Sub

    ''' <summary>The checked intakes calculated from a project take the cost typed in their row; they stay calculated.</summary>
    <Task()> Public Shared Sub TratarEntradaUvaManualEntradasCalculadas(ByVal data As DataTable, ByVal services As ServiceProvider)
        For Each dr As DataRow In data.Rows
            If Calculada(dr) Then GuardarCosteKg(dr("IDEntrada"), CDbl(Nz(dr("CantidadMarca1"), 0)), True)
        Next
    End Sub

    ''' <summary>The checked calculated intakes get back the cost per kg of their vineyard project.</summary>
    <Task()> Public Shared Sub TratarEntradaUvaDeshacerManualEntradasCalculadas(ByVal data As DataTable, ByVal services As ServiceProvider)
        For Each dr As DataRow In data.Rows
            If Not Calculada(dr) Then Continue For
            Dim obra As DataTable = New DataEngine().Filter("vBdgCIObraFincaEntrada", New NumberFilterItem("IDEntrada", dr("IDEntrada")))
            If obra.Rows.Count > 0 Then GuardarCosteKg(dr("IDEntrada"), CosteKgObra(LineasObra(obra.Rows(0)("IDObra"))), True)
        Next
    End Sub

    Private Shared Function Calculada(ByVal dr As DataRow) As Boolean
        Return CBool(Nz(dr("CosteKgUvaCalculada"), False))
    End Function

    ''' <summary>The vineyard lines of the intakes a vineyard project covers, with the project's real cost.</summary>
    Private Shared Function LineasObra(ByVal IDObra As Object) As DataTable
        Return New DataEngine().Filter("vBdgCIObraFincaEntrada", New NumberFilterItem("IDObra", IDObra))
    End Function

    ''' <summary>The project's real cost over its intakes' kilos; 0 without kilos.</summary>
    Private Shared Function CosteKgObra(ByVal lineas As DataTable) As Double
        Dim kilos As Double = 0
        For Each l As DataRow In lineas.Rows
            kilos += CDbl(Nz(l("Neto"), 0))
        Next
        If kilos = 0 Then Return 0
        Return CDbl(Nz(lineas.Rows(0)("ImpRealA"), 0)) / kilos
    End Function

    Private Shared Sub GuardarCosteKg(ByVal IDEntrada As Object, ByVal Coste As Double, ByVal Calculada As Boolean)
        Dim be As New BdgEntrada
        Dim dt As DataTable = be.SelOnPrimaryKey(IDEntrada)
        dt.Rows(0)("CosteKgUva") = Coste
        dt.Rows(0)("CosteKgUvaCalculada") = Calculada
        be.Update(dt)
    End Sub

End Class
