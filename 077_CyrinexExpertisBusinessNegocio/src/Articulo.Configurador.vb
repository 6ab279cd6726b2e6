' What the configurator (140) takes of a configurable article to make the configured one: copies, under
' the new code, of its warehouses, structure lines, route operations and quality plans (left in the
' data for the caller to save), and the main structure and route of an article.
Partial Public Class Articulo

    Partial Public Class DatosArtCopia
        ''' <summary>The copies made (CopiarAlmacenes, CopiarArticuloEstructura, CopiarArticuloRuta, CopiarPautaCalidad), not saved.</summary>
        Public dtAlmacenesNew As DataTable
        Public dtEstructurasNew As DataTable
        ''' <summary>The new route operations; CopiarPautaCalidad reads them to give the plans their operations.</summary>
        Public dtArticuloRutaNew As DataTable
        Public dtPautaCalidad As DataTable
    End Class

    ''' <summary>The article's warehouses (tbArticuloAlmacen) under the new code, with no stock (dtAlmacenesNew).</summary>
    <Task()> Public Shared Sub CopiarAlmacenes(ByVal data As DatosArtCopia, ByVal services As ServiceProvider)
        Dim dt As DataTable = New ArticuloAlmacen().Filter(New StringFilterItem("IDArticulo", data.IDArticulo))
        data.dtAlmacenesNew = CopiaArticuloFilas(dt, data.IDArticuloNew)
        For Each dr As DataRow In data.dtAlmacenesNew.Rows
            If dr.Table.Columns.Contains("StockFisico") Then dr("StockFisico") = 0
        Next
    End Sub

    ''' <summary>The lines of the article's structures (tbEstructura) under the new code, each with its own key (dtEstructurasNew).</summary>
    <Task()> Public Shared Sub CopiarArticuloEstructura(ByVal data As DatosArtCopia, ByVal services As ServiceProvider)
        Dim dt As DataTable = New Estructura().Filter(New StringFilterItem("IDArticulo", data.IDArticulo))
        data.dtEstructurasNew = CopiaArticuloFilas(dt, data.IDArticuloNew)
        For Each dr As DataRow In data.dtEstructurasNew.Rows
            dr("IDEstrComp") = AdminData.GetAutoNumeric
        Next
    End Sub

    ''' <summary>The operations of the article's routes (tbRuta) under the new code, each with its own key (dtArticuloRutaNew).</summary>
    <Task()> Public Shared Sub CopiarArticuloRuta(ByVal data As DatosArtCopia, ByVal services As ServiceProvider)
        Dim dt As DataTable = New Ruta().Filter(New StringFilterItem("IDArticulo", data.IDArticulo))
        data.dtArticuloRutaNew = CopiaArticuloFilas(dt, data.IDArticuloNew)
        For Each dr As DataRow In data.dtArticuloRutaNew.Rows
            dr("IDRutaOp") = AdminData.GetAutoNumeric
        Next
    End Sub

    ''' <summary>
    ''' The article's quality plans (tbPautaCalidad) under the new code, each with its own key; a plan
    ''' of a route operation takes the new operation of the same route and sequence among
    ''' dtArticuloRutaNew (none when there is no such one). Nothing when the article has no plans.
    ''' </summary>
    <Task()> Public Shared Sub CopiarPautaCalidad(ByVal data As DatosArtCopia, ByVal services As ServiceProvider)
        Dim dt As DataTable = New BE.DataEngine().Filter("tbPautaCalidad", New StringFilterItem("IDArticulo", data.IDArticulo))
        If dt.Rows.Count = 0 Then Exit Sub
        dt.TableName = "PautaCalidad"
        data.dtPautaCalidad = CopiaArticuloFilas(dt, data.IDArticuloNew)
        Dim dtOps As DataTable = New Ruta().Filter(New StringFilterItem("IDArticulo", data.IDArticulo))
        For Each dr As DataRow In data.dtPautaCalidad.Rows
            dr("IDPauta") = AdminData.GetAutoNumeric
            If Length(dr("IDRutaOp")) = 0 Then Continue For
            Dim nuevo As Object = DBNull.Value
            Dim origen() As DataRow = dtOps.Select("IDRutaOp = " & CInt(dr("IDRutaOp")))
            If origen.Length > 0 AndAlso Not data.dtArticuloRutaNew Is Nothing Then
                For Each op As DataRow In data.dtArticuloRutaNew.Rows
                    If op("IDRuta") & String.Empty = origen(0)("IDRuta") & String.Empty AndAlso Nz(op("Secuencia"), 0) = Nz(origen(0)("Secuencia"), 0) Then nuevo = op("IDRutaOp")
                Next
            End If
            dr("IDRutaOp") = nuevo
        Next
    End Sub

    ''' <summary>New rows (Added) with the values of the given ones and the new article's code.</summary>
    Private Shared Function CopiaArticuloFilas(ByVal dt As DataTable, ByVal IDArticuloNew As String) As DataTable
        Dim copia As DataTable = dt.Clone
        For Each dr As DataRow In dt.Rows
            Dim nuevo As DataRow = copia.NewRow
            nuevo.ItemArray = dr.ItemArray
            nuevo("IDArticulo") = IDArticuloNew
            copia.Rows.Add(nuevo)
        Next
        Return copia
    End Function

End Class

Partial Public Class ArticuloEstructura
    ''' <summary>The article's main structure (its structure line marked Principal), else the first of its structures (tbEstructura); empty when it has none.</summary>
    <Task()> Public Shared Function EstructuraPpal(ByVal IDArticulo As String, ByVal services As ServiceProvider) As String
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", IDArticulo))
        f.Add(New BooleanFilterItem("Principal", True))
        For Each dr As DataRow In New ArticuloEstructura().Filter(f, "IDEstructura").Rows
            If Length(dr("IDEstructura")) > 0 Then Return dr("IDEstructura") & String.Empty
        Next
        Dim dtE As DataTable = New Estructura().Filter(New StringFilterItem("IDArticulo", IDArticulo), "IDEstructura")
        For Each dr As DataRow In dtE.Rows
            If Length(dr("IDEstructura")) > 0 Then Return dr("IDEstructura") & String.Empty
        Next
        Return String.Empty
    End Function
End Class

Partial Public Class ArticuloRuta
    ''' <summary>The article's main route (marked Principal), else the first of its routes; empty when it has none.</summary>
    <Task()> Public Shared Function RutaPpal(ByVal IDArticulo As String, ByVal services As ServiceProvider) As String
        Dim dt As DataTable = New ArticuloRuta().Filter(New StringFilterItem("IDArticulo", IDArticulo), "Principal DESC, IDRuta")
        If dt.Rows.Count = 0 Then Return String.Empty
        Return dt.Rows(0)("IDRuta") & String.Empty
    End Function
End Class

''' <summary>The values of the characteristics of an article (tbArticuloCaracteristica: IDArticulo, IDCaracteristica, Valor).</summary>
Public Class ArticuloCaracteristica
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbArticuloCaracteristica"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>One characteristic (tbMaestroCaracteristica) as the configurator's formulas read it.</summary>
<Serializable()> Public Class CaracteristicaInfo
    Inherits ClassEntityInfo

    Public IDCaracteristica As String
    Public DescCaracteristica As String
    Public TipoCaracteristica As Integer
    Public TipoDato As Integer
    Public TipoValor As Integer
    Public IDFormula As String
    Public IDCaracteristicaPadre As String

    Public Sub New()
    End Sub

    ''' <summary>Empty (IDCaracteristica not set) when there is no such characteristic.</summary>
    Public Overrides Sub Fill(ByVal ParamArray PrimaryKey() As Object)
        Dim dt As DataTable = New Caracteristica().SelOnPrimaryKey(PrimaryKey(0))
        If dt.Rows.Count > 0 Then Me.Fill(dt.Rows(0))
    End Sub
End Class

''' <summary>A configurable article's price settings (tbMaestroArticulo): how its price is made, its base price, the configured article it gives and its radical counter.</summary>
Partial Public Class ArticuloInfo
    Public TipoPrecio As Integer
    Public PrecioBase As Double
    Public IDArticuloConfigurado As String
    Public ContRadical As String
End Class

Partial Public Class ProcesoComercial
    ''' <summary>A tariff and a date.</summary>
    <Serializable()> Public Class DataTarifaVigente
        Public IDTarifa As String
        Public Fecha As Date

        Public Sub New(ByVal IDTarifa As String, ByVal Fecha As Date)
            Me.IDTarifa = IDTarifa
            Me.Fecha = Fecha
        End Sub
    End Class

    ''' <summary>Whether the tariff is in force on the date: it exists, and the date is within its FechaDesde and FechaHasta (an empty one no limit).</summary>
    <Task()> Public Shared Function TarifaVigente(ByVal data As DataTarifaVigente, ByVal services As ServiceProvider) As Boolean
        Dim dt As DataTable = New Tarifa().SelOnPrimaryKey(data.IDTarifa)
        If dt.Rows.Count = 0 Then Return False
        Dim r As DataRow = dt.Rows(0)
        If Length(r("FechaDesde")) > 0 AndAlso CDate(r("FechaDesde")).Date > data.Fecha.Date Then Return False
        If Length(r("FechaHasta")) > 0 AndAlso CDate(r("FechaHasta")).Date < data.Fecha.Date Then Return False
        Return True
    End Function
End Class
