' Represents an accounting entry as a Document whose child tables hold the ledger lines
' (DiarioContable) and their analytic split (DiarioContableCentro). The document can be built from
' an AsientoCab header or from a DataRow; either way it reads the year, date and entry type, then
' takes currencies A and B from the MonedaCache service. Both constructors then create empty
' tables through LoadEntitiesChilds, which chains to LoadEntitiesGrandChilds. Callers reach those
' tables through dtApuntes and dtAnalitica.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class DocumentoAsientoContable
    Inherits Document
    Public AsientoCabecera As AsientoCab
    Public AsientoManual As Boolean
    Public IDEjercicio As String
    Public EjercicioTributario As Boolean
    Public NAsiento As Integer
    Public FechaApunte As Date
    Public IDTipoApunte As enumDiarioTipoApunte
    Public ImporteBancoA As Double
    Public ImporteBancoB As Double
    Public ImporteBanco As Double
    Public ComisionA As Double
    Public MonedaA As MonedaInfo
    Public MonedaB As MonedaInfo

    ''' <summary>
    ''' NAsiento is not copied from the header here. The header's Doc is linked back to this
    ''' document only after the child tables exist.
    ''' </summary>
    Sub New(ByVal data As AsientoCab, ByVal services As ServiceProvider)
        Me.AsientoCabecera = data
        Me.IDEjercicio = data.IDEjercicio
        Me.FechaApunte = data.FechaApunte
        Me.IDTipoApunte = data.IDTipoApunte
        Dim monedaEntity As MonedaCache = services.GetService(Of MonedaCache)()
        Me.MonedaA = monedaEntity.MonedaA
        Me.MonedaB = monedaEntity.MonedaB
        Me.LoadEntitiesChilds()
        data.Doc = Me
    End Sub

    ''' <summary>
    ''' Reads the entry number as well as the other header values from the named columns, but
    ''' AsientoCabecera stays Nothing.
    ''' </summary>
    Sub New(ByVal oRow As DataRow, ByVal services As ServiceProvider)
        Me.IDEjercicio = oRow("IDEjercicio")
        Me.NAsiento = oRow("NAsiento")
        Me.FechaApunte = oRow("FechaApunte")
        Me.IDTipoApunte = oRow("IDTipoApunte")
        Dim monedaEntity As MonedaCache = services.GetService(Of MonedaCache)()
        Me.MonedaA = monedaEntity.MonedaA
        Me.MonedaB = monedaEntity.MonedaB
        Me.LoadEntitiesChilds()
    End Sub

    Function EntidadApuntes() As String
        Return GetType(DiarioContable).Name
    End Function

    Function EntidadAnalitica() As String
        Return GetType(DiarioContableCentro).Name
    End Function

    Function PrimaryKeyLin() As String()
        Dim pk(0) As String
        pk(0) = "IDApunte"
        Return pk
    End Function

    ''' <summary>
    ''' Called from both constructors, so an override runs before the body of any derived-class
    ''' constructor.
    ''' </summary>
    Protected Overridable Sub LoadEntitiesChilds()
        Dim helper As BusinessHelper = BusinessHelper.CreateBusinessObject(Me.EntidadApuntes())
        Dim dt As DataTable = helper.AddNew
        ' Adds a Boolean column that is not in the table returned by AddNew, so every new ledger
        ' table carries it.
        dt.Columns.Add("CuentaAnalitica", GetType(Boolean))
        ' Tables are keyed by the helper's runtime type name, and dtApuntes finds this table only
        ' if that name equals DiarioContable.
        Me.Add(helper.GetType.Name, dt)
        ' The analytic table is created only through this call, so an override of this sub must
        ' keep it to have dtAnalitica available.
        Me.LoadEntitiesGrandChilds()

    End Sub

    Protected Overridable Sub LoadEntitiesGrandChilds()
        Dim helper As BusinessHelper = BusinessHelper.CreateBusinessObject(Me.EntidadAnalitica())
        Me.Add(helper.GetType.Name, helper.AddNew)
    End Sub

    Public ReadOnly Property dtApuntes() As DataTable
        Get
            Return Me(GetType(DiarioContable).Name)
        End Get
    End Property

    Public ReadOnly Property dtAnalitica() As DataTable
        Get
            ' Looks the table up by the DiarioContableCentro name, which must match the key
            ' LoadEntitiesGrandChilds used.
            Return Me(GetType(DiarioContableCentro).Name)
        End Get
    End Property
End Class

''' <summary>
''' Bank movement header that adds a debit/credit indicator, a contra account and that account's
''' entry description to the base bank data. Its constructor only forwards to the base.
''' </summary>
Public Class AsientoCabDatosBancoMovimiento
    Inherits AsientoCabDatosBanco

    Public DH As String
    Public CCContrapartida As String
    Public DescApunteContrapartida As String

    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte, ByVal AgruparPorBanco As Boolean)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte, AgruparPorBanco)

    End Sub

End Class
