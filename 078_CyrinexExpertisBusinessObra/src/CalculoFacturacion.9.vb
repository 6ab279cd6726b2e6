' Prepares data for a pro-forma invoice report from a table of proposal rows keyed by a grouping
' column. CalcularTasasResiduosProForma walks the rows in grouping order. Each time the grouping
' changes, it runs the tax analysis and adds one row with the tax article, its VAT type and
' factor, and the customer, billing and project fields of that grouping's first row.
' CalcularTotalesINF walks the rows by project, grouping and VAT type, and overwrites each row's
' amounts with its grouping's base, VAT and total. Option Compare Text makes the grouping and VAT
' type comparisons case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Security
Imports Cyrinex.Expertis.Engine.Services
Imports System.Runtime.Serialization.Formatters.Binary
Imports Cyrinex.Expertis.Engine.BL
Imports Cyrinex.Expertis.Engine.BE.Reports


Partial Public Class CalculoFacturacion 'creada aqui para parearlo con la clase de la facturacion de albaranes en Alquiler

#Region " Clases Auxiliares "

    ''' <summary>
    ''' Parameter bundle for the pro-forma report: the filter holds one item matching IDProcess,
    ''' beside the client-conditions flag and grouping type passed to the constructor.
    ''' </summary>
    <Serializable()> _
    Public Class datosInformeFacturaProForma
        Public Where As Filter
        Public CondicionesCliente As Boolean
        Public TipoAgrupacion As Integer

        Public Sub New(ByVal IDProcess As Guid, ByVal CondicionesCliente As Boolean, ByVal TipoAgrupacion As Integer)
            Where = New Filter
            Where.Add(New GuidFilterItem("IDProcess", IDProcess))
            Me.CondicionesCliente = CondicionesCliente
            Me.TipoAgrupacion = TipoAgrupacion
        End Sub
    End Class

    ''' <summary>
    ''' Input for CalcularTotalesINF: the table is changed in place and returned, and RedondeoImp is
    ''' the digits argument given to xRound for every line and VAT amount.
    ''' </summary>
    Public Class DatosCalcTotalesINF
        Public dt As DataTable
        Public RedondeoImp As Integer

        Public Sub New(ByVal dt As DataTable, ByVal RedondeoImp As Integer)
            Me.dt = dt
            Me.RedondeoImp = RedondeoImp
        End Sub
    End Class

    ''' <summary>
    ''' Returns the table built by CrearDTSeguroTasas with at most one row per grouping; a Nothing
    ''' or empty input gives that table with no rows added.
    ''' </summary>
    <Task()> Public Shared Function CalcularTasasResiduosProForma(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable

        Dim dtTasa As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDTSeguroTasas, Nothing, services)
        Dim ImporteTasa As Double


        'Obtenemos el importe de la T4 y T5
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim Agrupacion As String = String.Empty
            Dim dr As DataRow
            Dim dataTasa As CalculoSegurosTasas.dataAnalisisTasas
            Dim DataIvaArticulo As ProcesoComercial.DataIvaArticuloCliente
            Dim Iva As String
            Dim nuevofactor As Double
            Dim Costeinfo As ArticuloInfo
            Dim servicio As EntityInfoCache(Of ArticuloInfo)
            Dim drdr As DataRow
            ' Sorting by Agrupacion puts equal groupings next to each other, so comparing with the
            ' previous value handles each grouping once; rows with an empty grouping match the
            ' initial value and start no group.
            For Each dr In dt.Select("", "Agrupacion")
                If dr("Agrupacion") <> Agrupacion Then
                    Agrupacion = dr("Agrupacion") & String.Empty
                    'El proceso que devuelve el importe de la tasa es invariable
                    'y dado que utiliza varios datos de la tabla de propuestas la paso directamente
                    dataTasa = New CalculoSegurosTasas.dataAnalisisTasas(dt.Copy)
                    ' The analysis receives a copy of the whole table, not only the current
                    ' grouping's rows, and reports back through ImporteTasa and ArticuloTasa on
                    ' dataTasa.
                    ProcessServer.ExecuteTask(Of CalculoSegurosTasas.dataAnalisisTasas)(AddressOf CalculoSegurosTasas.AnalisisTasas, dataTasa, services)
                    ImporteTasa = dataTasa.ImporteTasa
                    ' A row is added only when the analysis yields a positive amount and a tax
                    ' article; otherwise the grouping gets no tax row.
                    If ImporteTasa > 0 And Len(dataTasa.ArticuloTasa) > 0 Then
                        servicio = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
                        Costeinfo = servicio.GetEntity(dataTasa.ArticuloTasa)
                        DataIvaArticulo = New ProcesoComercial.DataIvaArticuloCliente(dr("IDCliente"), dataTasa.ArticuloTasa, 0)
                        Iva = ProcessServer.ExecuteTask(Of ProcesoComercial.DataIvaArticuloCliente, String)(AddressOf ProcesoComercial.GetIva, DataIvaArticulo, services)
                        ' The VAT type depends on the customer and the tax article; when none is
                        ' found the factor stays 0, and that same value is stored as IDTipoIva.
                        If Length(Iva) > 0 Then nuevofactor = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, Iva, services) Else nuevofactor = 0


                        ' Customer, billing, bank and project fields are copied from the
                        ' grouping's first row, while ImpIva and TipoFactAlquiler are set to 0 and
                        ' IDVencimiento to a fixed value.
                        drdr = dtTasa.NewRow
                        drdr("Articulo") = dataTasa.ArticuloTasa
                        drdr("DescArticulo") = Costeinfo.DescArticulo
                        drdr("Importe") = ImporteTasa
                        drdr("Agrupacion") = Agrupacion
                        drdr("Factor") = nuevofactor
                        drdr("IDTipoIva") = Iva
                        drdr("IDVencimiento") = 100000000
                        drdr("AgrupFacturaObra") = dr("AgrupFacturaObra")
                        drdr("RazonSocial") = dr("RazonSocialCli")
                        drdr("DireccionSocial") = dr("DireccionSocial")
                        drdr("CodPostalSocial") = dr("CodPostalSocial")
                        drdr("PoblacionSocial") = dr("PoblacionSocial")
                        drdr("ProvinciaSocial") = dr("ProvinciaSocial")
                        drdr("CifCliente") = dr("CifCliente")
                        drdr("RazonSocialFacturacion") = dr("RazonSocialFacturacionAux")
                        drdr("Direccion") = dr("DireccionAUx")
                        drdr("CodPOstal") = dr("CodPOstalAux")
                        drdr("Poblacion") = dr("PoblacionAux")
                        drdr("Provincia") = dr("ProvinciaAux")
                        drdr("IDCliente") = dr("IDCliente")
                        drdr("FechaFactura") = dr("FechaFactura")
                        drdr("DescTrabajo") = dr("DescTrabajo")
                        drdr("DescEmpresa") = dr("DescEmpresa")
                        drdr("DescCondicionPago") = dr("DescCondicionPago")
                        drdr("IDBanco") = dr("IDBanco")
                        drdr("Sucursal") = dr("Sucursal")
                        drdr("DigitoControl") = dr("DigitoControl")
                        drdr("NCuenta") = dr("NCuenta")
                        drdr("DescFormaPago") = dr("DescFormaPago")
                        drdr("ImpIva") = 0
                        drdr("Regalo") = dr("Regalo")
                        drdr("IDObra") = dr("IDObra")
                        drdr("DescObra") = dr("DescObra")
                        drdr("TipoFactAlquiler") = 0
                        dtTasa.Rows.Add(drdr)

                    End If
                End If
            Next
        End If

        Return dtTasa

    End Function

    ''' <summary>
    ''' ImporteLineas is read as each line's amount and then overwritten with the grouping base, so
    ''' running this twice on the same table would sum totals instead of lines.
    ''' </summary>
    <Task()> Public Shared Function CalcularTotalesINF(ByVal data As DatosCalcTotalesINF, ByVal services As ServiceProvider) As DataTable
        Dim TotalLineas As Double
        Dim TotalIvaLinea As Double
        Dim TotalLinea As Double
        Dim Factor As Double
        Dim BaseTipo As Double
        Dim Registros() As DataRow

        If Not data.dt Is Nothing AndAlso data.dt.Rows.Count > 0 Then
            Dim Agrupacion As String = String.Empty
            Dim dr As DataRow
            Dim drr As DataRow
            Dim n As DataRow
            Dim provIva As String = String.Empty
            Dim IDObra As Integer
            For Each dr In data.dt.Select("", "IdObra, Agrupacion, IDTipoIva")
                'Asignamos el factor al que corresponda la linea (Total y Suma)
                If IDObra <> dr("IDObra") Then
                    IDObra = dr("IDObra")
                    Agrupacion = String.Empty
                    provIva = String.Empty
                End If

                If dr("Agrupacion") <> Agrupacion Then
                    TotalLineas = 0
                    TotalIvaLinea = 0
                    TotalLinea = 0
                    provIva = String.Empty
                    ' Registros holds every row of this grouping in the whole table, ordered by
                    ' VAT type, so the change test below handles each distinct type once.
                    Registros = data.dt.Copy.Select("Agrupacion='" & dr("Agrupacion") & "'", "IDTipoIva")
                    For Each drr In Registros
                        If provIva <> drr("IDTipoIVA") Then
                            provIva = drr("IDTipoIVA")
                            Factor = 0
                            If Len(provIva) > 0 Then
                                Dim oTipoIva As New TipoIva
                                Dim dtIva As DataTable = oTipoIva.SelOnPrimaryKey(provIva)
                                If Not dtIva Is Nothing AndAlso dtIva.Rows.Count > 0 Then
                                    ' A VAT type missing from TipoIva leaves Factor at 0; the
                                    ' stored percentage is divided by 100, so 21 becomes 0.21.
                                    Factor = Nz(dtIva.Rows(0).Item("factor"), 0) / 100
                                End If
                            End If
                            BaseTipo = 0
                            For Each n In data.dt.Copy.Select("Agrupacion='" & dr("Agrupacion") & "' and IDTipoIVA='" & drr("IDTipoIva") & "'")
                                ' Each line amount is rounded before it is added to the base of
                                ' its VAT type.
                                BaseTipo = BaseTipo + xRound(n("ImporteLineas"), data.RedondeoImp)
                            Next
                            TotalLineas = TotalLineas + BaseTipo
                            ' VAT is rounded per type rather than per line: lines of 100 and 50 at
                            ' factor 0.21 give BaseTipo 150 and add xRound(31.5, RedondeoImp).
                            TotalIvaLinea = TotalIvaLinea + xRound(BaseTipo * Factor, data.RedondeoImp) ' Us_Iva_Linea_grabar
                            ' TotalLinea is rebuilt after each type, so after the last type it
                            ' equals the grouping's base plus the VAT of all its types.
                            TotalLinea = TotalLineas + TotalIvaLinea
                        End If

                    Next

                End If

                ' Every row of the grouping receives the same totals, computed when the grouping
                ' first appeared.
                dr("ImporteLineas") = TotalLineas
                dr("ImporteLineasIVA") = TotalIvaLinea
                dr("Importetotal") = TotalLinea
                Agrupacion = dr("Agrupacion")
            Next

        End If

        Return data.dt

    End Function

#End Region

End Class
