Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' The fields of a table that the data import fills (tbCamposTablasImportacionDatos): for each
''' table (Tabla) its fields (Campo) in their order (Orden), their type (TipoCampo, enumTipoCampo)
''' and length, whether each is part of the key (EsPK), numbered by a counter (EsAutonumerico),
''' may be left empty (AceptaNulls), unique (ValorUnico), its default value (ValorPred), whether
''' the entity's business rules apply on importing it (AplicarBR), and the table and field it refers
''' to (TablaRel, CampoRel), whose value must exist there.
''' </summary>
Public Class CamposTablasImportacionDatos
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCamposTablasImportacionDatos"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>The table whose fields are read, and the fields wanted (Nothing: all of them).</summary>
    <Serializable()> _
    Public Class DataGetCampos
        Public Tabla As String
        Public Filtro As Filter

        Public Sub New(ByVal Tabla As String, ByVal Filtro As Filter)
            Me.Tabla = Tabla
            Me.Filtro = Filtro
        End Sub
    End Class

    ''' <summary>
    ''' New rows of tbCamposTablasImportacionDatos for the fields of the table, as its schema gives
    ''' them (in the table's order, with their type, length, key, whether they take nulls and are
    ''' numbered by the database, and the table and field each refers to by a foreign key), keeping
    ''' those the filter names on Campo.
    ''' </summary>
    <Task()> Public Shared Function GetCampos(ByVal data As DataGetCampos, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = New CamposTablasImportacionDatos().AddNew()
        Dim esquema As DataTable = AdminData.GetData(data.Tabla, CType(Nothing, IFilter), Nothing, Nothing, True)
        Dim claves As New List(Of DataColumn)(esquema.PrimaryKey)
        Dim elegidos As DataRow() = Nothing
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then
            Dim nombres As New DataTable
            nombres.Columns.Add("Campo", GetType(String))
            For Each col As DataColumn In esquema.Columns
                nombres.Rows.Add(col.ColumnName)
            Next
            elegidos = nombres.Select(data.Filtro.Compose(New AdoFilterComposer))
        End If

        Dim relaciones As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf MigracionDatos.GetColumnasRelacionadas, data.Tabla, services)

        Dim orden As Integer = 0
        For Each col As DataColumn In esquema.Columns
            If Not elegidos Is Nothing AndAlso Not elegidos.Any(Function(r) String.Equals(CStr(r("Campo")), col.ColumnName, StringComparison.OrdinalIgnoreCase)) Then Continue For
            orden += 1
            Dim dr As DataRow = dt.NewRow
            dr("Tabla") = data.Tabla
            dr("Campo") = col.ColumnName
            dr("Orden") = orden
            dr("TipoCampo") = TipoCampo(col.DataType)
            If col.DataType Is GetType(String) AndAlso col.MaxLength > 0 Then dr("Longitud") = col.MaxLength
            dr("EsPK") = claves.Contains(col)
            dr("EsAutonumerico") = col.AutoIncrement
            dr("AceptaNulls") = col.AllowDBNull
            dr("ValorUnico") = False
            dr("AplicarBR") = False
            For Each rel As DataRow In relaciones.Rows
                If String.Equals(rel("ColumRel") & String.Empty, col.ColumnName, StringComparison.OrdinalIgnoreCase) Then
                    dr("TablaRel") = rel("TablaPrim")
                    dr("CampoRel") = rel("ColumPrim")
                    Exit For
                End If
            Next
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    Private Shared Function TipoCampo(ByVal tipo As Type) As enumTipoCampo
        Select Case Type.GetTypeCode(tipo)
            Case TypeCode.Boolean : Return enumTipoCampo.TipoBit
            Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64 : Return enumTipoCampo.TipoInt
            Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : Return enumTipoCampo.TipoDouble
            Case TypeCode.DateTime : Return enumTipoCampo.TipoFecha
        End Select
        If tipo Is GetType(Guid) Then Return enumTipoCampo.TipoGuid
        If tipo Is GetType(Byte()) Then Return enumTipoCampo.TipoImage
        Return enumTipoCampo.TipoString
    End Function

End Class
