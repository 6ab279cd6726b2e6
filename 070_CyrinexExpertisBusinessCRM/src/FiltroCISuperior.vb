''' <summary>
''' The filters of the advanced companies query (CIEmpresasAvanzadas) saved under a name for the
''' program that saves them (tbFiltroCISuperior): the advanced WHERE and the special criteria of
''' its four areas (companies, activities, categories, contacts). The general criteria saved with
''' them are in FiltroCIGeneral, under the same IDFiltro.
''' </summary>
Public Class FiltroCISuperior
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbFiltroCISuperior"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The special criteria of one area: its WHERE text, whether it selects the rows IN it (or
    ''' NOT IN) and its AND/OR operator (enumOperandos; -1 when none was chosen).
    ''' </summary>
    <Serializable()> _
    Public Class ConfigFiltroSuperior
        Public strWhere As String
        Public blnIN As Boolean
        Public strOperador As Integer = -1
    End Class

    ''' <summary>A saved filter: Filtro1 to Filtro4 are the companies, activities, categories and contacts areas (Nothing when empty).</summary>
    <Serializable()> _
    Public Class FiltroSuperiorInfo
        Public IDFiltro As Integer = -1
        Public IDPrograma As Guid
        Public DescFiltro As String
        Public WhereAvanzada As String
        Public Filtro1 As ConfigFiltroSuperior
        Public Filtro2 As ConfigFiltroSuperior
        Public Filtro3 As ConfigFiltroSuperior
        Public Filtro4 As ConfigFiltroSuperior
    End Class

    ''' <summary>The program's saved filters, by name.</summary>
    <Task()> Public Shared Function CargarFiltros(ByVal IDPrograma As Guid, ByVal services As ServiceProvider) As FiltroSuperiorInfo()
        Dim dt As DataTable = New FiltroCISuperior().Filter(New GuidFilterItem("IDPrograma", IDPrograma), "DescFiltro")
        Dim filtros As New List(Of FiltroSuperiorInfo)
        For Each dr As DataRow In dt.Rows
            Dim info As New FiltroSuperiorInfo
            info.IDFiltro = dr("IDFiltro")
            info.IDPrograma = dr("IDPrograma")
            info.DescFiltro = dr("DescFiltro") & String.Empty
            info.WhereAvanzada = dr("WhereAvanzada") & String.Empty
            info.Filtro1 = LeerArea(dr, 1)
            info.Filtro2 = LeerArea(dr, 2)
            info.Filtro3 = LeerArea(dr, 3)
            info.Filtro4 = LeerArea(dr, 4)
            filtros.Add(info)
        Next
        Return filtros.ToArray
    End Function

    ''' <summary>
    ''' Saves the filter: over the one with its IDFiltro when it names a saved one, else as a new
    ''' filter. Returns the filter's ID.
    ''' </summary>
    <Task()> Public Shared Function GuardarFiltro(ByVal data As FiltroSuperiorInfo, ByVal services As ServiceProvider) As String
        Dim bo As New FiltroCISuperior
        Dim dt As DataTable = Nothing
        If data.IDFiltro > 0 Then dt = bo.SelOnPrimaryKey(data.IDFiltro)
        Dim dr As DataRow
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            dt = bo.AddNew
            dr = dt.NewRow
            dr("IDFiltro") = AdminData.GetAutoNumeric
            dt.Rows.Add(dr)
        Else
            dr = dt.Rows(0)
        End If
        dr("IDPrograma") = data.IDPrograma
        dr("DescFiltro") = data.DescFiltro
        dr("WhereAvanzada") = IIf(Length(data.WhereAvanzada) > 0, data.WhereAvanzada, DBNull.Value)
        EscribirArea(dr, 1, data.Filtro1)
        EscribirArea(dr, 2, data.Filtro2)
        EscribirArea(dr, 3, data.Filtro3)
        EscribirArea(dr, 4, data.Filtro4)
        bo.Update(dt)
        data.IDFiltro = dr("IDFiltro")
        Return CStr(dr("IDFiltro"))
    End Function

    ''' <summary>Deletes the saved filter and the general criteria saved with it.</summary>
    <Task()> Public Shared Sub DeleteFiltro(ByVal IDFiltro As Integer, ByVal services As ServiceProvider)
        Dim generales As New FiltroCIGeneral
        Dim dtGenerales As DataTable = generales.Filter(New NumberFilterItem("IDFiltro", IDFiltro))
        If dtGenerales.Rows.Count > 0 Then generales.Delete(dtGenerales)
        Dim bo As New FiltroCISuperior
        Dim dt As DataTable = bo.SelOnPrimaryKey(IDFiltro)
        If dt.Rows.Count > 0 Then bo.Delete(dt)
    End Sub

    Private Shared Function LeerArea(ByVal dr As DataRow, ByVal area As Integer) As ConfigFiltroSuperior
        If Length(dr("Where" & area)) = 0 Then Return Nothing
        Dim filtro As New ConfigFiltroSuperior
        filtro.strWhere = dr("Where" & area)
        filtro.blnIN = Nz(dr("IN" & area), False)
        filtro.strOperador = Nz(dr("Operador" & area), -1)
        Return filtro
    End Function

    Private Shared Sub EscribirArea(ByVal dr As DataRow, ByVal area As Integer, ByVal filtro As ConfigFiltroSuperior)
        If filtro Is Nothing Then
            dr("Where" & area) = DBNull.Value
            dr("IN" & area) = DBNull.Value
            dr("Operador" & area) = DBNull.Value
        Else
            dr("Where" & area) = filtro.strWhere
            dr("IN" & area) = filtro.blnIN
            dr("Operador" & area) = filtro.strOperador
        End If
    End Sub

End Class
