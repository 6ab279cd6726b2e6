''' <summary>
''' An analysis made on a vineyard or an observation point on a date (tbBdgAnalisisCabecera): the
''' analysis template it follows (IDAnalisis), its number, kind and state; its values are
''' BdgAnalisisLineaValor rows. 007's analysis screens search and list them.
''' </summary>
Public Class BdgAnalisisCabecera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgAnalisisCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The template analysis whose variables become the columns, and the analyses' filter.</summary>
    <Serializable()> Public Class StGetGAnalisis
        Public IDAnalisis As String
        Public Filtro As Filter
        Public Sub New(ByVal IDAnalisis As String, ByVal Filtro As Filter)
            Me.IDAnalisis = IDAnalisis
            Me.Filtro = Filtro
        End Sub
    End Class

    ''' <summary>
    ''' One row per analysis that the filter lets through (vBdgAnalisisCabeceraFinca: the analysis with
    ''' its vineyard or observation point), and for each variable of the template (tbBdgAnalisisVariable,
    ''' in its order) two columns: the variable's value as text (IDVariable) and as a number
    ''' (IDVariable & "_N"), empty where the analysis has no value for it.
    ''' </summary>
    <Task()> Public Shared Function GetAnalisis(ByVal data As StGetGAnalisis, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = AdminData.GetData("vBdgAnalisisCabeceraFinca", data.Filtro, Nothing, "Fecha")
        Dim variables As DataTable = BdgAnalisisCabecera.ColumnasPlantilla(dt, data.IDAnalisis)
        If dt.Rows.Count = 0 OrElse variables.Rows.Count = 0 Then Return dt

        Dim porCabecera As New Dictionary(Of Guid, DataRow)
        Dim ids As New List(Of Object)
        For Each r As DataRow In dt.Rows
            porCabecera(CType(r("IDAnalisisCabecera"), Guid)) = r
            ids.Add(r("IDAnalisisCabecera"))
        Next
        Dim f As New Filter
        f.Add(New InListFilterItem("IDAnalisisCabecera", ids.ToArray, FilterType.Guid))
        Dim valores As DataTable = AdminData.GetData("tbBdgAnalisisLineaValor", f)
        For Each v As DataRow In valores.Rows
            Dim id As String = CStr(v("IDVariable"))
            If Not dt.Columns.Contains(id) Then Continue For
            Dim r As DataRow = porCabecera(CType(v("IDAnalisisCabecera"), Guid))
            r(id) = v("Valor")
            r(id & "_N") = v("ValorNumerico")
        Next
        dt.AcceptChanges()
        Return dt
    End Function
    ''' <summary>Adds to the table two columns for each variable of the template (tbBdgAnalisisVariable, in its
    ''' order): its value as text (IDVariable) and as a number (IDVariable &amp; "_N"); returns the variables.</summary>
    Friend Shared Function ColumnasPlantilla(ByVal dt As DataTable, ByVal IDAnalisis As String) As DataTable
        Dim variables As DataTable = AdminData.GetData("tbBdgAnalisisVariable", New StringFilterItem("IDAnalisis", IDAnalisis), Nothing, "Orden")
        For Each rVar As DataRow In variables.Rows
            Dim id As String = CStr(rVar("IDVariable"))
            If Not dt.Columns.Contains(id) Then dt.Columns.Add(id, GetType(String))
            If Not dt.Columns.Contains(id & "_N") Then dt.Columns.Add(id & "_N", GetType(Double))
        Next
        Return variables
    End Function
End Class
