' Adds child tables for works and materials to the header document, each filtered by the header's
' key. The base constructor must finish first, because child loading reads HeaderRow for the
' filter value. LoadEntitiesChilds then fills each child table through LoadEntityChild, and
' derived classes extend that list by overriding it. The dt properties read the stored tables back
' by entity name.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public MustInherit Class DocumentoObraAlquiler
    Inherits DocumentoCabeceraObra

    Public Alquiler As Boolean = False
    Public RecalcularSecuenciaTrabajos As Boolean = False

    Public MustOverride Function EntidadTrabajos() As String
    Public MustOverride Function EntidadMateriales() As String
    Public MustOverride Function PrimaryKeyTrabajos() As String()
    ''' <summary>
    ''' These three entity names default to empty, and LoadEntitiesChilds here loads none of them,
    ''' so their dt properties depend on a subclass supplying both the name and the table.
    ''' </summary>
    Public Overridable Function EntidadTrabajoFacturacion() As String
        Return String.Empty
    End Function

    Public Overridable Function EntidadTrabajoOperario() As String
        Return String.Empty
    End Function
    Public Overridable Function EntidadOperario() As String
        Return String.Empty
    End Function

    Public Overrides Function EntidadCabecera() As String
        Return GetType(ObraCabecera).Name
    End Function

    Public Function PrimaryKeyTrabajoOperario() As String()
        Dim PrimaryKeyRow() As String = New String() {"IDTrabajoOpe"}
        Return PrimaryKeyRow
    End Function

    Sub New(ByVal UpdtPkg As Global.Cyrinex.Expertis.Engine.BE.UpdatePackage)
        MyBase.New(UpdtPkg)
        Me.LoadEntitiesChilds(False, UpdtPkg)
    End Sub


    Sub New(ByVal ParamArray PrimaryKey() As Object)
        MyBase.New(PrimaryKey)
        Me.LoadEntitiesChilds(False, Nothing)
    End Sub

    Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtPkg As UpdatePackage = Nothing)
        Me.LoadEntityChild(AddNew, Me.EntidadTrabajos, UpdtPkg)
        Me.LoadEntityChild(AddNew, Me.EntidadMateriales, UpdtPkg)
    End Sub

    ''' <summary>
    ''' With no package, only the first column of PrimaryKeyCab filters: if it returned two columns,
    ''' the second would be ignored, and the filter value comes from the already loaded header row.
    ''' With a package, all key columns are passed to MergeData. The table is stored under the
    ''' business object's type name, which the dt properties look up by entity name.
    ''' </summary>
    Protected Overridable Sub LoadEntityChild(ByVal AddNew As Boolean, ByVal Entidad As String, Optional ByVal UpdtCtx As UpdatePackage = Nothing)
        Dim bh As BusinessHelper = BusinessHelper.CreateBusinessObject(Entidad)
        Dim filtroAux() As String
        Dim dt As DataTable
        If AddNew Then
            dt = bh.AddNew
        Else
            If UpdtCtx Is Nothing Then
                filtroAux = Me.PrimaryKeyCab
                dt = bh.Filter(New FilterItem(filtroAux(0), Me.HeaderRow(filtroAux(0))), Nothing, Nothing)
            Else
                filtroAux = Me.PrimaryKeyCab
                dt = Me.MergeData(UpdtCtx, Entidad, filtroAux, filtroAux, False)
            End If

        End If
        Me.Add(bh.GetType.Name, dt)
    End Sub

    Public ReadOnly Property dtTrabajos() As DataTable
        Get
            Return Me(Me.EntidadTrabajos)
        End Get
    End Property

    Public ReadOnly Property dtMateriales() As DataTable
        Get
            Return Me(Me.EntidadMateriales)
        End Get
    End Property
    Public ReadOnly Property dtTrabajoOperario() As DataTable
        Get
            Return Me(Me.EntidadTrabajoOperario)
        End Get
    End Property

    Public ReadOnly Property dtTrabajoFacturacion() As DataTable
        Get
            Return Me(Me.EntidadTrabajoFacturacion)
        End Get
    End Property
    Public ReadOnly Property dtOperario() As DataTable
        Get
            Return Me(Me.EntidadOperario)
        End Get
    End Property

End Class
