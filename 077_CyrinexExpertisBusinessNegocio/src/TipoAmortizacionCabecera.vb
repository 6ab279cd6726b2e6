''' <summary>
''' The depreciation types (tbTipoAmortizacionCabecera: IDTipoAmortizacion, DescTipoAmortizacion,
''' VidaUtil in years, PorcentajeReposicion) with their yearly percentages
''' (TipoAmortizacionLinea), kept by 037's MntoTipoAmortizacion. An element names one for each
''' plan: accounting, technical and tax (IDCodigoAmortizacionContable/Tecnica/Fiscal).
''' </summary>
Public Class TipoAmortizacionCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbTipoAmortizacionCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>True when some element uses the type in any of its three plans.</summary>
    <Task()> Public Shared Function AsignadoTipo(ByVal IDTipoAmortizacion As String, ByVal services As ServiceProvider) As Boolean
        Dim f As New Filter(FilterUnionOperator.Or)
        f.Add(New StringFilterItem("IDCodigoAmortizacionContable", IDTipoAmortizacion))
        f.Add(New StringFilterItem("IDCodigoAmortizacionTecnica", IDTipoAmortizacion))
        f.Add(New StringFilterItem("IDCodigoAmortizacionFiscal", IDTipoAmortizacion))
        Return New ElementoAmortizable().Filter(f).Rows.Count > 0
    End Function

    ''' <summary>
    ''' The percentage of the depreciable value that the type charges in the given year of the
    ''' element's life (1 the first): its line for that year, or, for a type without lines, an even
    ''' share of its useful life (100 / VidaUtil) within that life. 0 past the plan.
    ''' </summary>
    Public Shared Function PorcentajeAño(ByVal IDTipoAmortizacion As String, ByVal NAño As Integer) As Double
        If Length(IDTipoAmortizacion) = 0 OrElse NAño < 1 Then Return 0
        Dim lineas As DataTable = New TipoAmortizacionLinea().Filter(New StringFilterItem("IDTipoAmortizacion", IDTipoAmortizacion))
        If lineas.Rows.Count > 0 Then
            Dim total As Double
            For Each dr As DataRow In lineas.Select("NAño = " & NAño)
                total += Nz(dr("PorcentajeAmortizar"), 0)
            Next
            Return total
        End If
        Dim cab As DataTable = New TipoAmortizacionCabecera().SelOnPrimaryKey(IDTipoAmortizacion)
        If cab.Rows.Count = 0 Then Return 0
        Dim vida As Double = Nz(cab.Rows(0)("VidaUtil"), 0)
        If vida <= 0 OrElse NAño > Math.Ceiling(vida) Then Return 0
        Return 100 / vida
    End Function

    ''' <summary>The useful life in years: the type's VidaUtil, else the number of its yearly lines.</summary>
    Public Shared Function VidaUtilTipo(ByVal IDTipoAmortizacion As String) As Integer
        If Length(IDTipoAmortizacion) = 0 Then Return 0
        Dim cab As DataTable = New TipoAmortizacionCabecera().SelOnPrimaryKey(IDTipoAmortizacion)
        If cab.Rows.Count > 0 AndAlso Nz(cab.Rows(0)("VidaUtil"), 0) > 0 Then Return CInt(cab.Rows(0)("VidaUtil"))
        Return New TipoAmortizacionLinea().Filter(New StringFilterItem("IDTipoAmortizacion", IDTipoAmortizacion)).Rows.Count
    End Function
End Class
