''' <summary>
''' The insurance and the waste fee of a rental's invoicing. The insurance of a rental line comes from
''' the project's rental conditions of kind Seguros (the project part's ObraTarifaAlquiler lines, read
''' through its entity), taken at the most particular level that has one: the line's article, its
''' type and family, its type, the general line; it is billed with the insurance article (parameter
''' ARTSEGALQ). The waste fee is a percentage (parameter PORCTASARE) of what the lines of the projects
''' that bill it (tbObraCabecera.FacturarTasaResiduos) amount to, billed with its article
''' (parameter ARTTASARES).
''' </summary>
Public Class CalculoSegurosTasas

    ' Kinds of line of the rental conditions (otaTipo), levels of an insurance line (otaTipoSeguros)
    ' and how it prices (otaTipoCalcSeg).
    Private Const TipoSeguros As Integer = BusinessEnum.otaTipo.otaPorcentajeSeguro

    ''' <summary>
    ''' The insurance of each line (IDArticulo, IDTipo, IDFamilia, IDObra, Cantidad, QTiempo, Importe):
    ''' a row with the insurance article and its price (Precio) for each line that has an insurance
    ''' condition. A percentage takes that part of the line's amount, a fixed amount is the price
    ''' itself, a price per billing unit is multiplied by the line's quantity and time.
    ''' </summary>
    <Task()> Public Shared Function AnalisisSeguros(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable
        Dim resultado As New DataTable("Seguros")
        resultado.Columns.Add("IDArticulo", GetType(String))
        resultado.Columns.Add("Precio", GetType(Double))
        If dt Is Nothing Then Return resultado
        Dim IDSeguro As String = New Parametro().ArticuloSeguroAlquiler()
        If Length(IDSeguro) = 0 Then Return resultado

        Dim condiciones As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTarifaAlquiler")
        For Each linea As DataRow In dt.Rows
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDObra", linea("IDObra")))
            f.Add(New NumberFilterItem("Tipo", TipoSeguros))
            Dim dtSeg As DataTable = condiciones.Filter(f)
            Dim seguro As DataRow = CondicionSeguro(dtSeg, linea("IDArticulo") & String.Empty, linea("IDTipo") & String.Empty, linea("IDFamilia") & String.Empty)
            If seguro Is Nothing Then Continue For

            Dim precio As Double
            Select Case CInt(Nz(seguro("TipoCalculoSeguro"), BusinessEnum.otaTipoCalcSeg.Porcentaje))
                Case BusinessEnum.otaTipoCalcSeg.ImporteFijo
                    precio = Nz(seguro("ImporteFijo"), 0)
                Case BusinessEnum.otaTipoCalcSeg.PrecioUdFactAlquiler
                    precio = Nz(seguro("PrecioSeguroFactAlquiler"), 0) * Nz(linea("Cantidad"), 0) * IIf(Nz(linea("QTiempo"), 0) = 0, 1, Nz(linea("QTiempo"), 0))
                Case Else
                    precio = Nz(linea("Importe"), 0) * Nz(seguro("PorcentajeSeguro"), 0) / 100
            End Select
            If precio <> 0 Then resultado.Rows.Add(IDSeguro, precio)
        Next
        Return resultado
    End Function

    ''' <summary>The insurance line for an article: its own, else its type and family's, else its type's, else the general one.</summary>
    Private Shared Function CondicionSeguro(ByVal dtSeg As DataTable, ByVal IDArticulo As String, ByVal IDTipo As String, ByVal IDFamilia As String) As DataRow
        Dim porTipoFamilia As DataRow = Nothing, porTipo As DataRow = Nothing, general As DataRow = Nothing
        For Each dr As DataRow In dtSeg.Rows
            Dim art As String = dr("IDArticulo") & String.Empty
            Dim tipo As String = dr("IDTipo") & String.Empty
            Dim fam As String = dr("IDFamilia") & String.Empty
            If Length(art) > 0 Then
                If art = IDArticulo Then Return dr
            ElseIf Length(tipo) > 0 AndAlso Length(fam) > 0 Then
                If tipo = IDTipo AndAlso fam = IDFamilia Then porTipoFamilia = dr
            ElseIf Length(tipo) > 0 Then
                If tipo = IDTipo Then porTipo = dr
            Else
                general = dr
            End If
        Next
        If Not porTipoFamilia Is Nothing Then Return porTipoFamilia
        If Not porTipo Is Nothing Then Return porTipo
        Return general
    End Function

    ''' <summary>The lines a waste fee is worked out from, and the fee found: its amount and its article.</summary>
    <Serializable()> Public Class dataAnalisisTasas
        Public dt As DataTable
        Public ImporteTasa As Double
        Public ArticuloTasa As String

        Public Sub New(ByVal dt As DataTable)
            Me.dt = dt
        End Sub
    End Class

    ''' <summary>
    ''' The waste fee of some invoice lines (IDObra, Importe): the fee's percentage of the amount of
    ''' the lines whose project bills the fee, and the fee's article. Without the parameters, or
    ''' without such lines, the fee is 0.
    ''' </summary>
    <Task()> Public Shared Sub AnalisisTasas(ByVal data As dataAnalisisTasas, ByVal services As ServiceProvider)
        data.ImporteTasa = 0
        Dim p As New Parametro
        data.ArticuloTasa = p.Texto("ARTTASARES")
        Dim porcentaje As Double = p.Numero("PORCTASARE")
        If data.dt Is Nothing OrElse Length(data.ArticuloTasa) = 0 OrElse porcentaje = 0 Then Exit Sub

        Dim obras As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
        Dim facturaTasa As New Dictionary(Of String, Boolean)
        Dim base As Double = 0
        For Each linea As DataRow In data.dt.Rows
            If Length(linea("IDObra")) = 0 Then Continue For
            Dim clave As String = CStr(linea("IDObra"))
            If Not facturaTasa.ContainsKey(clave) Then
                Dim dtObra As DataTable = obras.SelOnPrimaryKey(linea("IDObra"))
                facturaTasa(clave) = dtObra.Rows.Count > 0 AndAlso Nz(dtObra.Rows(0)("FacturarTasaResiduos"), False)
            End If
            If facturaTasa(clave) Then base += Nz(linea("Importe"), 0)
        Next
        data.ImporteTasa = base * porcentaje / 100
    End Sub

End Class
