''' <summary>
''' Event argument types for report events and the settings for the auxiliary print table. Each
''' class derived from ReportEventArgs inherits CancelEventArgs, so a handler can set Cancel, and
''' carries the report alias given at construction. The design-object and selection-criteria
''' arguments copy their values from a ReportData when they are built. The export-options and
''' data-source arguments start with fresh default objects that a handler may replace.
''' ReportExportedEventArgs derives from plain EventArgs, so it cannot be cancelled, and it only
''' reports an export's destination and status.
''' </summary>
Public MustInherit Class ReportEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    Private mAlias As String

    Public Sub New(ByVal [alias] As String)
        MyBase.New()
        mAlias = [alias]
    End Sub

    Public ReadOnly Property [Alias]() As String
        Get
            Return mAlias
        End Get
    End Property
End Class

Public Class ReportDesignObjectsEventArgs
    Inherits ReportEventArgs

    Private mFormulas As ReportDesignObjects.Formulas
    Private mParameters As ReportDesignObjects.Parameters
    Private mSortFields As ReportDesignObjects.SortFields
    Private mSubreports As ReportDesignObjects.Subreports

    ''' <summary>
    ''' reportData must not be Nothing, because its Alias is read before anything else. Each
    ''' property is read once here, so assigning new values to reportData's properties later is not
    ''' seen by these arguments.
    ''' </summary>
    Public Sub New(ByVal reportData As ReportData)
        MyBase.New(reportData.Alias)
        mFormulas = reportData.Formulas
        mParameters = reportData.Parameters
        mSortFields = reportData.SortFields
        mSubreports = reportData.Subreports
    End Sub

    Public ReadOnly Property Formulas() As ReportDesignObjects.Formulas
        Get
            Return mFormulas
        End Get
    End Property

    Public ReadOnly Property Parameters() As ReportDesignObjects.Parameters
        Get
            Return mParameters
        End Get
    End Property

    Public ReadOnly Property SortFields() As ReportDesignObjects.SortFields
        Get
            Return mSortFields
        End Get
    End Property

    Public ReadOnly Property Subreports() As ReportDesignObjects.Subreports
        Get
            Return mSubreports
        End Get
    End Property
End Class


Public Class ReportSelectionCriteriaEventArgs
    Inherits ReportEventArgs

    Private mFilter As Cyrinex.Expertis.Engine.Filter
    Private mRecordSelectionFormula As String

    Public Sub New(ByVal reportData As ReportData)
        MyBase.New(reportData.Alias)
        mRecordSelectionFormula = reportData.RecordSelectionFormula
        mFilter = reportData.Filter
    End Sub

    Public ReadOnly Property Filter() As Cyrinex.Expertis.Engine.Filter
        Get
            Return mFilter
        End Get
    End Property

    ''' <summary>
    ''' Only the formula can be set, so a handler can rewrite the record selection; the Filter stays
    ''' read-only.
    ''' </summary>
    Public Property RecordSelectionFormula() As String
        Get
            Return mRecordSelectionFormula
        End Get
        Set(ByVal Value As String)
            mRecordSelectionFormula = Value
        End Set
    End Property

End Class

Public Class ReportExportOptionsEventArgs
    Inherits ReportEventArgs

    Private mOptions As ReportExportOptions

    ''' <summary>
    ''' Options starts as a new default object, so handlers can change its members directly without
    ''' creating one. It is Nothing only if a handler assigns Nothing.
    ''' </summary>
    Public Sub New(ByVal [alias] As String)
        MyBase.New([alias])
        mOptions = New ReportExportOptions
    End Sub

    Public Property Options() As ReportExportOptions
        Get
            Return mOptions
        End Get
        Set(ByVal Value As ReportExportOptions)
            mOptions = Value
        End Set
    End Property
End Class

Public Class ReportDataSourceEventArgs
    Inherits ReportEventArgs

    Private mDataSource As Object
    Private mAuxiliarTableSettings As AuxiliarTableSettings

    ''' <summary>
    ''' A fresh default settings object is created because AuxiliarTableSettings has only a Friend
    ''' constructor, so code outside this assembly cannot create one itself.
    ''' </summary>
    Public Sub New(ByVal [alias] As String)
        MyBase.New([alias])
        mAuxiliarTableSettings = New AuxiliarTableSettings()
    End Sub

    Public Property DataSource() As Object
        Get
            Return mDataSource
        End Get
        Set(ByVal Value As Object)
            mDataSource = Value
        End Set
    End Property

    Public Property AuxiliarTableSettings() As AuxiliarTableSettings
        Get
            Return mAuxiliarTableSettings
        End Get
        Set(ByVal Value As AuxiliarTableSettings)
            mAuxiliarTableSettings = Value
        End Set
    End Property
End Class

''' <summary>
''' ReportAuxiliarTable.TransformData uses these settings. LinkField names the source column that is
''' copied into each auxiliary row. CopiesDefaultvalue is the copy count for every row. A numeric
''' value greater than 1 in the CopiesSource column replaces that count for its row.
''' </summary>
Public NotInheritable Class AuxiliarTableSettings

    Private mCopiesDefaultvalue As Int32 = 1
    Private mCopiesSource As Object
    Private mLinkField As String

    Friend Sub New()
        MyBase.New()
    End Sub

    Public Property CopiesDefaultvalue() As Int32
        Get
            Return mCopiesDefaultvalue
        End Get
        Set(ByVal Value As Int32)
            ' A value below 1 is stored as 1. For example, 0 or -3 both become 1, so every
            ' auxiliary row asks for at least one copy.
            If Value < 1 Then
                Value = 1
            End If
            mCopiesDefaultvalue = Value
        End Set
    End Property

    Public Property CopiesSource() As Object
        Get
            Return mCopiesSource
        End Get
        Set(ByVal Value As Object)
            ' Assigning Nothing is ignored and keeps the earlier value, so once a copies source is
            ' set it cannot be cleared through this property.
            If Not IsNothing(Value) Then
                ' These four kinds are exactly the ones TransformData turns into a column name. A
                ' String must match its type exactly, while the other three are tested with
                ' TypeOf.
                If Value.GetType Is GetType(String) _
                    Or TypeOf Value Is DataColumn _
                    Or TypeOf Value Is Janus.Windows.GridEX.GridEXColumn _
                    Or TypeOf Value Is CheckField Then
                    mCopiesSource = Value
                Else
                    Dim app As New Cyrinex.Expertis.Engine.BE.ApplicationService
                    Throw New Exception(app.GetMessageText("El tipo de datos para la propiedad 'CopiesSource' no es válido."))
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' There is no validation here. An empty value makes TransformData throw, and a name that is
    ''' missing from the source table also throws there.
    ''' </summary>
    Public Property LinkField() As String
        Get
            Return mLinkField
        End Get
        Set(ByVal Value As String)
            mLinkField = Value
        End Set
    End Property
End Class

Public Class ReportExportedEventArgs
    Inherits EventArgs

    Private mAlias As String
    Private mStatus As ReportExportStatus
    Private mDestination As ReportExportDestinationType

    Public Sub New(ByVal [alias] As String, ByVal destination As ReportExportDestinationType, ByVal status As ReportExportStatus)
        mAlias = [alias]
        mStatus = status
        mDestination = destination
    End Sub

    Public ReadOnly Property [Alias]() As String
        Get
            Return mAlias
        End Get
    End Property

    Public ReadOnly Property Status() As ReportExportStatus
        Get
            Return mStatus
        End Get
    End Property

    Public ReadOnly Property Destination() As ReportExportDestinationType
        Get
            Return mDestination
        End Get
    End Property
End Class
