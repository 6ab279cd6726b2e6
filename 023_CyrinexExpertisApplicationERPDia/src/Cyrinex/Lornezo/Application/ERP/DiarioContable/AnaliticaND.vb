' Supplies the engine with a related-data description for an analytic sub-grid and hands back the
' rows edited in it, with text string comparisons case-insensitive. The engine reads NeededData to
' get a RelatedData whose entity, view and key fields depend on TipoAnalitica, passes the loaded
' table in through SetData, and later reads UpdatedData to collect the changes. mRD and mData are
' the state shared along this path, so NeededData and SetData must both run before UpdatedData is
' read. Most remaining interface members have empty bodies and yield their type's default value.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class AnaliticaND
    Implements INeedData

#Region "Propiedades"

    ''' <summary>
    ''' Rebuilt on every NeededData read; UpdatedData takes its EntityName, so changes are saved
    ''' against the entity of the most recent description.
    ''' </summary>
    Private mRD As Cyrinex.Expertis.Engine.RelatedData
    Private mData As DataTable

#End Region

#Region "Public Member Functions"

    Private mintTipoAnalitica As enumtaTipoAnalitica

    Public Property TipoAnalitica() As enumtaTipoAnalitica
        Get
            Return mintTipoAnalitica
        End Get
        Set(ByVal Value As enumtaTipoAnalitica)
            mintTipoAnalitica = Value
        End Set
    End Property

    ''' <summary>
    ''' Without an argument the mode is taTipoAnalitica; changing TipoAnalitica later only affects
    ''' the next NeededData read.
    ''' </summary>
    Public Sub New(Optional ByVal intTipoAnalitica As enumtaTipoAnalitica = enumtaTipoAnalitica.taTipoAnalitica)
        mintTipoAnalitica = intTipoAnalitica
    End Sub
#End Region

#Region "Propiedades INeedData"

    Public Sub BusinessCalled() Implements INeedData.BusinessCalled
    End Sub

    Public ReadOnly Property BusinessRulesByDataManager() As Boolean Implements Cyrinex.Expertis.Engine.UI.INeedData.BusinessRulesByDataManager
        Get
            ' Constant True for every instance and mode.
            Return True
        End Get
    End Property

    Public Property DataManager() As IDataManager Implements INeedData.DataManager
        Get
        End Get
        Set(ByVal Value As IDataManager)
        End Set
    End Property

    Public ReadOnly Property Name() As String Implements INeedData.Name
        Get
            ' Used both as the RelatedData name and as the UpdatedData name, which ties the saved
            ' changes to the described data.
            Return "Analitica"
        End Get
    End Property

    Default Public ReadOnly Property NeededData(ByVal Action As Cyrinex.Expertis.Engine.DataProviderActions) As Cyrinex.Expertis.Engine.RelatedData Implements INeedData.NeededData
        Get
            ' A mode matching neither case leaves mRD as the previous read left it, or Nothing on
            ' the first read.
            Select Case mintTipoAnalitica
                Case enumtaTipoAnalitica.taTipoAnalitica
                    ' Normal relation keyed on IDTipoAsiento on both the primary and secondary
                    ' side.
                    mRD = New RelatedData(RelationMode.Normal)
                    mRD.EntityName = "AsientoPredeterAnalitica"
                    mRD.ViewName = "VFrmMntoAnaliticaPredeter"
                    mRD.PrimaryDataFields = New String() {"IDTipoAsiento"}
                    mRD.SecondaryDataFields = New String() {"IDTipoAsiento"}
                    mRD.Name = Name
                Case enumtaTipoAnalitica.taEmpresa
                    ' Horizontal relation keyed on IDApunte; this is the only mode that sets
                    ' FilterCriteria.
                    mRD = New RelatedData(RelationMode.Horizontal)
                    mRD.EntityName = "DiarioContableCentro"
                    mRD.ViewName = "tbDiarioContableCentro"
                    mRD.PrimaryDataFields = New String() {"IDApunte"}
                    mRD.SecondaryDataFields = New String() {"IDApunte"}
                    mRD.Name = Name
                    mRD.FilterCriteria = New NoRowsFilterItem
            End Select

            Return mRD
        End Get
    End Property

    Public Sub SetData(ByVal Action As Cyrinex.Expertis.Engine.DataProviderActions, ByVal objData As DataTable) Implements INeedData.SetData
        mData = objData
    End Sub

    Public ReadOnly Property UpdatedData() As Cyrinex.Expertis.Engine.UpdatedData Implements Cyrinex.Expertis.Engine.UI.INeedData.UpdatedData
        Get
            ' GetChanges yields Nothing when no row was added, modified or deleted, and the
            ' property then returns Nothing; if SetData was never called, mData is Nothing and
            ' this line throws.
            Dim dt As DataTable = Me.mData.GetChanges
            If Not dt Is Nothing Then
                With Me
                    'Hay que pasarle el nombre de la tabla a la que van dirigidos
                    Dim oUpdData As New UpdatedData(Name, .mRD.EntityName, Nothing, Nothing, dt)
                    oUpdData.Data = dt
                    Return oUpdData
                End With
            End If
        End Get
    End Property

    ''' <summary>
    ''' The empty getters here and below return their type's default value, such as 0 for
    ''' UpdateOrder and ID and Nothing for the arrays and ParentData; setters discard the value.
    ''' </summary>
    Public Property UpdateOrder() As Integer Implements Cyrinex.Expertis.Engine.UI.INeedData.UpdateOrder
        Get
        End Get
        Set(ByVal Value As Integer)
        End Set
    End Property

    Public Function GetCurrentID(Optional ByVal Generate As Boolean = True) As Guid Implements Cyrinex.Expertis.Engine.UI.INeedData.GetCurrentID
    End Function

    Public ReadOnly Property ID() As Integer Implements Cyrinex.Expertis.Engine.UI.INeedData.ID
        Get
        End Get
    End Property

    Public Property LinkFields() As String() Implements Cyrinex.Expertis.Engine.UI.INeedData.LinkFields
        Get
        End Get
        Set(ByVal Value As String())
        End Set
    End Property

    Public Property ParentData() As Cyrinex.Expertis.Engine.UI.INeedData Implements Cyrinex.Expertis.Engine.UI.INeedData.ParentData
        Get
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.UI.INeedData)
        End Set
    End Property

    Public Property ParentLinkFields() As String() Implements Cyrinex.Expertis.Engine.UI.INeedData.ParentLinkFields
        Get
        End Get
        Set(ByVal Value As String())
        End Set
    End Property

    ''' <summary>
    ''' SetCurrentLink and CancelData do nothing, so parent-row links and cancellation leave mData
    ''' untouched.
    ''' </summary>
    Public Sub SetCurrentLink(ByVal ParentLinkFields() As String, ByVal LinkFields() As String, ByRef Row As System.Data.DataRow) Implements Cyrinex.Expertis.Engine.UI.INeedData.SetCurrentLink
    End Sub

    Public Sub CancelData() Implements Cyrinex.Expertis.Engine.UI.INeedData.CancelData
    End Sub

#End Region

End Class
End Namespace
