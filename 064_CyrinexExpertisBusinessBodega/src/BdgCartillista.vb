''' <summary>What a grower's quota is kept by (tbBdgCartillista.CupoCartillaPor).</summary>
Public Enum BdgCupoCartillaPor
    Vendimia = 0
    Fincas = 1
    Municipios = 2
    Variedades = 3
    Cartilla = 4
End Enum

''' <summary>
''' The growers (tbBdgCartillista, keyed by IDCartillista): the supplier they deliver as
''' (IDProveedor), their vineyards' operator (IDExplotadorFincas) and what their quota is kept by.
''' </summary>
Public Class BdgCartillista
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgCartillista")
    End Sub

    <Serializable()> Public Class StRecalcularVendimia
        Public IDCartillista As String
        Public Vendimia As Integer
        Public CalcularPor As BdgCupoCartillaPor
        Public Sub New(ByVal IDCartillista As String, ByVal Vendimia As Integer, ByVal CalcularPor As BdgCupoCartillaPor)
            Me.IDCartillista = IDCartillista
            Me.Vendimia = Vendimia
            Me.CalcularPor = CalcularPor
        End Sub
    End Class

    ''' <summary>
    ''' The grower's card of a harvest worked out again: its maxima (MaxT, MaxB) summed from the
    ''' breakdown the quota is kept by (vineyards, municipalities or varieties; by harvest or booklet
    ''' they stay as typed) and its declared weights from its intakes.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularVendimia(ByVal data As StRecalcularVendimia, ByVal services As ServiceProvider)
        Dim cv As New BdgCartillistaVendimia
        Dim dtCV As DataTable = Tarjeta(data.IDCartillista, data.Vendimia)
        Dim dr As DataRow = dtCV.Rows(0)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCartillista", data.IDCartillista))
        f.Add(New NumberFilterItem("Vendimia", data.Vendimia))
        Select Case data.CalcularPor
            Case BdgCupoCartillaPor.Municipios
                Dim dt As DataTable = New DataEngine().Filter("tbBdgCartillistaVendimiaMunicipio", f)
                dr("MaxT") = Suma(dt, "MaxT", Nothing, 0) : dr("MaxB") = Suma(dt, "MaxB", Nothing, 0)
            Case BdgCupoCartillaPor.Fincas
                Dim dt As DataTable = New DataEngine().Filter("tbBdgCartillistaVendimiaFinca", f)
                dr("MaxT") = Suma(dt, "Maximo", "TipoVariedad", BdgTipoVariedad.Tinta) : dr("MaxB") = Suma(dt, "Maximo", "TipoVariedad", BdgTipoVariedad.Blanca)
            Case BdgCupoCartillaPor.Variedades
                Dim dt As DataTable = New DataEngine().Filter("tbBdgCartillistaVendimiaVariedad", f)
                dr("MaxT") = Suma(dt, "Maximo", "TipoVariedad", BdgTipoVariedad.Tinta) : dr("MaxB") = Suma(dt, "Maximo", "TipoVariedad", BdgTipoVariedad.Blanca)
        End Select
        Dim dtDecl As DataTable = New DataEngine().Filter("vBdgEntradaCartillistaVendimia", f)
        dr("DclrdT") = Suma(dtDecl, "Declarado", "TipoVariedad", BdgTipoVariedad.Tinta)
        dr("DclrdB") = Suma(dtDecl, "Declarado", "TipoVariedad", BdgTipoVariedad.Blanca)
        cv.Update(dtCV)
    End Sub

    ''' <summary>An intake's grower line saved: the card of its harvest takes its declared weights from the grower's intakes.</summary>
    Public Shared Sub ActualizarDeclarado(ByVal IDCartillista As String, ByVal Vendimia As Integer, ByVal linea As DataRow)
        Dim dtCV As DataTable = Tarjeta(IDCartillista, Vendimia)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCartillista", IDCartillista))
        f.Add(New NumberFilterItem("Vendimia", Vendimia))
        Dim dtDecl As DataTable = New DataEngine().Filter("vBdgEntradaCartillistaVendimia", f)
        Dim dblT As Double = Suma(dtDecl, "Declarado", "TipoVariedad", BdgTipoVariedad.Tinta)
        Dim dblB As Double = Suma(dtDecl, "Declarado", "TipoVariedad", BdgTipoVariedad.Blanca)
        ' The line being saved is not in the database yet: its weight replaces what it held there.
        If linea.RowState <> DataRowState.Added Then
            Dim dblAnt As Double = CDbl(Nz(linea("Declarado", DataRowVersion.Original), 0))
            If CInt(Nz(linea("TipoVariedad", DataRowVersion.Original), 0)) = BdgTipoVariedad.Blanca Then dblB -= dblAnt Else dblT -= dblAnt
        End If
        If CInt(Nz(linea("TipoVariedad"), 0)) = BdgTipoVariedad.Blanca Then dblB += CDbl(Nz(linea("Declarado"), 0)) Else dblT += CDbl(Nz(linea("Declarado"), 0))
        dtCV.Rows(0)("DclrdT") = dblT
        dtCV.Rows(0)("DclrdB") = dblB
        BusinessHelper.UpdateTable(GetType(BdgCartillistaVendimia).Name, dtCV)
    End Sub

    ''' <summary>The grower's card of the harvest, a new one when there is none.</summary>
    Private Shared Function Tarjeta(ByVal IDCartillista As String, ByVal Vendimia As Integer) As DataTable
        Dim cv As New BdgCartillistaVendimia
        Dim dt As DataTable = cv.SelOnPrimaryKey(IDCartillista, Vendimia)
        If dt.Rows.Count = 0 Then
            dt = cv.AddNewForm()
            dt.Rows(0)("IDCartillista") = IDCartillista
            dt.Rows(0)("Vendimia") = Vendimia
        End If
        Return dt
    End Function

    Private Shared Function Suma(ByVal dt As DataTable, ByVal strCampo As String, ByVal strTipo As String, ByVal intTipo As Integer) As Double
        Dim dbl As Double = 0
        For Each dr As DataRow In dt.Rows
            If strTipo Is Nothing OrElse CInt(Nz(dr(strTipo), 0)) = intTipo Then dbl += CDbl(Nz(dr(strCampo), 0))
        Next
        Return dbl
    End Function
End Class

''' <summary>
''' A grower's card of a harvest (tbBdgCartillistaVendimia, keyed by IDCartillista and Vendimia):
''' its booklet number (NCartilla), hectares (HaT, HaB), maxima (MaxT, MaxB), declared (DclrdT,
''' DclrdB), delivered (EntrgdT, EntrgdB) and extra (ExtT, ExtB) weights of red and white grapes.
''' </summary>
Public Class BdgCartillistaVendimia
    Inherits BusinessHelper
    Public Sub New()
        MyBase.New("tbBdgCartillistaVendimia")
    End Sub
End Class
