' Holds shared constants and module-level fields for the purchase VAT screens, plus a routine that
' builds lookup lists of VAT declaration numbers and years. ListasDeclaracion reads declaration
' data from FacturaCompraCabecera and fills two one-column tables. Each list can be narrowed by
' the value chosen in the other list, so the pair can drive linked selectors. Option Compare Text
' makes string comparisons in this module case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms

Friend Module IvaCompraGeneral

#Region "Constantes"
    Public Const cnNegocio As String = "FwNegocio60"
    Public Const cnNegocioGen As String = "NvNegocio10"

    Public Const cnPROGVENTAINT As String = "CIIVAVINT"
    Public Const cnPROGCOMPRAINT As String = "CIIVACINT"
    Public Const cnPROGVENTA As String = "CIIVAV"
    Public Const cnPROGCOMPRA As String = "CIIVAC"
    Public Const cnPROGCOMPRALINEAINT As String = "CIIVACLINT"
    Public Const cnPROGCOMPRALINEA As String = "CIIVACL"

    Public Const cnMINANCHO As Single = 10365
    Public Const cnMINALTO As Single = 6900
    Public mstrIdTipoIVA As String
    Public mblnResumen As Boolean
    Public mstrUsuario As String
    Public mstrReportCaption As String
    Public mstrTipoInforme As String
    Public Const EnumImprimir As Integer = 3333

    Public Enum enumAccion
        RenumerarIVA = 1111
        SeleccionarNDecl = 2222
    End Enum

#End Region

    ''' <summary>
    ''' Builds distinct lists of declaration numbers and years, where -1 in either filter argument
    ''' means no filter. The caller must pass Nothing or tables without these columns, since
    ''' Columns.Add throws on a duplicate name.
    ''' </summary>
    Public Sub ListasDeclaracion(ByVal AñoDeclaracion As Integer, ByRef dtAnioDeclaracion As DataTable, ByVal NDeclaracion As Integer, ByRef dtNDeclaracion As DataTable)

        Dim dtFac As DataTable = New FacturaCompraCabecera().ObtenerDatosDeclaracionIVACompra
        Dim dr As DataRow

        If IsNothing(dtNDeclaracion) Then
            dtNDeclaracion = New DataTable
        End If
        dtNDeclaracion.Columns.Add("Número", GetType(Integer))
        ' The primary key is what lets Rows.Contains below skip numbers that are already listed,
        ' so each value appears once.
        dtNDeclaracion.PrimaryKey = New DataColumn() {dtNDeclaracion.Columns(0)}

        If IsNothing(dtAnioDeclaracion) Then
            dtAnioDeclaracion = New DataTable
        End If
        dtAnioDeclaracion.Columns.Add("Año", GetType(Integer))
        dtAnioDeclaracion.PrimaryKey = New DataColumn() {dtAnioDeclaracion.Columns(0)}

        ' Example: with rows (2023, 1), (2023, 1) and (2024, 2) and AñoDeclaracion = 2023, numbers
        ' becomes {1}; with NDeclaracion = -1, years becomes {2023, 2024}.
        For Each drFact As DataRow In dtFac.Rows
            ' Rows with an empty declaration number never reach the numbers list.
            If Cyrinex.Expertis.Engine.Global.Length(drFact("NDeclaracionIVA")) > 0 AndAlso Not dtNDeclaracion.Rows.Contains(drFact("NDeclaracionIVA")) Then
                If AñoDeclaracion = -1 Or (Cyrinex.Expertis.Engine.Global.Length(drFact("AñoDeclaracionIVA")) > 0 AndAlso AñoDeclaracion = drFact("AñoDeclaracionIVA")) Then
                    dr = dtNDeclaracion.NewRow
                    dr("Número") = drFact("NDeclaracionIVA")
                    dtNDeclaracion.Rows.Add(dr)
                End If
            End If

            ' Years are filtered by the declaration number in the same way that numbers are
            ' filtered by year above.
            If Cyrinex.Expertis.Engine.Global.Length(drFact("AñoDeclaracionIVA")) > 0 AndAlso Not dtAnioDeclaracion.Rows.Contains(drFact("AñoDeclaracionIVA")) Then
                If NDeclaracion = -1 Or (Cyrinex.Expertis.Engine.Global.Length(drFact("NDeclaracionIVA")) > 0 AndAlso NDeclaracion = drFact("NDeclaracionIVA")) Then
                    dr = dtAnioDeclaracion.NewRow
                    dr("Año") = drFact("AñoDeclaracionIVA")
                    dtAnioDeclaracion.Rows.Add(dr)
                End If
            End If
        Next

    End Sub

End Module
