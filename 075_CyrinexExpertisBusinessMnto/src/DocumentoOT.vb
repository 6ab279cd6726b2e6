' Builds a maintenance work-order document from a header table and five child tables: actions,
' causes, defects, control lines and planned lines. Each table is reached through a business
' object created from an entity name. Every constructor loads the header first and the children
' second. Child loading for an existing order filters or merges on the header key IDOT. The header
' is either a blank new row, selected by primary key, or taken from an UpdatePackage and merged.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.ENGLANG
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Negocio
''' <summary>
''' Serializable holder of two string arrays of order identifiers, so instances can be serialized.
''' </summary>
<Serializable()> _
Public Class NuevaOTUpdateInfo
   Public IDOT() As String
   Public OTsGeneradas() As String
End Class
Public Class DocumentoOT
   Inherits Document
   ''' <summary>
   ''' Assigned only when the header is created as new; the key and UpdatePackage paths leave it
   ''' Nothing.
   ''' </summary>
   Public Cabecera As OTCab
   Public AccionesOT As DataTable
   Public CausasOT As DataTable
   Public DefectosOT As DataTable
   Public Control As DataTable
   Public Previstos As DataTable

#Region " Entidades "
   ''' <summary>
   ''' Entity names are the type names of the business classes, used both to create business objects
   ''' and to look up tables in the document.
   ''' </summary>
   Public Function EntidadCabecera() As String
      Return GetType(MntoOT).Name
   End Function
   Public Function EntidadAccionesOT() As String
      Return GetType(MntoOTAccionOT).Name
   End Function
   Public Function EntidadCausasOT() As String
      Return GetType(MntoOTCausaOT).Name
   End Function
   Public Function EntidadDefectosOT() As String
      Return GetType(MntoOTDefectoOT).Name
   End Function
   Public Function EntidadControl() As String
      Return GetType(MntoOTControlLinea).Name
   End Function
   Public Function EntidadPrevistos() As String
      Return GetType(MntoOTPrevLinea).Name
   End Function
#End Region
#Region " Acceso a tablas "
   ''' <summary>
   ''' Each accessor returns the table registered under the matching entity name through the
   ''' document indexer.
   ''' </summary>
   Public ReadOnly Property dtAcciones() As DataTable
      Get
         Return Me(EntidadAccionesOT)
      End Get
   End Property
   Public ReadOnly Property dtCausas() As DataTable
      Get
         Return Me(EntidadCausasOT)
      End Get
   End Property
   Public ReadOnly Property dtDefectos() As DataTable
      Get
         Return Me(EntidadDefectosOT)
      End Get
   End Property
   Public ReadOnly Property dtOTControlLinea() As DataTable
      Get
         Return Me(EntidadControl)
      End Get
   End Property
   Public ReadOnly Property dtOtPrevLinea() As DataTable
      Get
         Return Me(EntidadPrevistos)
      End Get
   End Property
#End Region
#Region " Keys "
   ''' <summary>
   ''' IDOT also serves as the column that every child table is filtered or merged on.
   ''' </summary>
   Public Function PrimaryKeyCab() As String()
      Return New String() {"IDOT"}
   End Function

   Public Function PrimaryKeyCausasOT() As String()
      Return New String() {"IDOTCausa"}
   End Function
   Public Function PrimaryKeyDefectosOT() As String()
      Return New String() {"IDOTDefecto"}
   End Function
   Public Function PrimaryKeyAccionesOT() As String()
      Return New String() {"IDOTAccion"}
   End Function
   Public Function PrimaryKeyControlLinea() As String()
      Return New String() {"IDMntoOTControl"}
   End Function
   Public Function PrimaryKeyPrevLinea() As String()
      Return New String() {"IDMntoOTPrev"}
   End Function
#End Region
#Region "Constructores"
   ''' <summary>
   ''' New order: one empty header row, and an empty child table from each business object's AddNew.
   ''' </summary>
   Public Sub New(ByVal Cabecera As OTCab)
      LoadEntityHeader(True, Cabecera)
      LoadEntitiesChilds(True)
   End Sub

   ''' <summary>
   ''' Rebuilds the document from an UpdatePackage, merging each entity's incoming rows on IDOT.
   ''' </summary>
   Public Sub New(ByVal UpdtPck As UpdatePackage)
      LoadEntityHeader(False, UpdtPck:=UpdtPck)
      LoadEntitiesChilds(False, UpdtPck)
   End Sub

   ''' <summary>
   ''' Loads an existing order by header key, for example New DocumentoOT(id); children are then
   ''' filtered by that row's IDOT.
   ''' </summary>
   Public Sub New(ByVal ParamArray PrimaryKey() As Object)
      LoadEntityHeader(False, PrimaryKey:=PrimaryKey)
      LoadEntitiesChilds(False)
   End Sub

   Protected Overridable Sub LoadEntityHeader(ByVal AddNew As Boolean, Optional ByVal Cab As OTCab = Nothing, Optional ByVal UpdtPck As UpdatePackage = Nothing, Optional ByVal PrimaryKey() As Object = Nothing)
      Dim dt As DataTable
      Dim bh As BusinessHelper
      Dim dt2 As DataTable
      Dim bh2 As BusinessHelper
      Dim PrimaryKeyCab() As String

      If AddNew Then
         bh = BusinessHelper.CreateBusinessObject(Me.EntidadCabecera)
         dt = bh.AddNew()
         ' AddNew yields the table structure, and exactly one blank row is appended to serve as
         ' the new header.
         dt.Rows.Add(dt.NewRow())
         Me.AddHeader(Me.EntidadCabecera, dt)
         Me.Cabecera = Cab
      Else
         If UpdtPck Is Nothing Then
            bh2 = BusinessHelper.CreateBusinessObject(Me.EntidadCabecera)
            dt2 = bh2.SelOnPrimaryKey(PrimaryKey)
            Me.AddHeader(Me.GetType.Name, dt2)
         Else
            ' The package's first table for the header entity becomes the header, then the package
            ' is merged into it using IDOT as both source and target key.
            Me.AddHeader(Me.GetType.Name, UpdtPck(Me.EntidadCabecera).First())
            PrimaryKeyCab = Me.PrimaryKeyCab
            Me.MergeData(UpdtPck, Me.EntidadCabecera, PrimaryKeyCab, PrimaryKeyCab, True)
         End If
      End If
   End Sub

   Protected Overridable Sub LoadEntitiesChilds(ByVal AddNew As Boolean, Optional ByVal UpdtPck As UpdatePackage = Nothing)
      Me.LoadEntityChild(AddNew, Me.EntidadAccionesOT, UpdtPck)
      Me.LoadEntityChild(AddNew, Me.EntidadDefectosOT, UpdtPck)
      Me.LoadEntityChild(AddNew, Me.EntidadCausasOT, UpdtPck)
      Me.LoadEntityChild(AddNew, Me.EntidadControl, UpdtPck)
      Me.LoadEntityChild(AddNew, Me.EntidadPrevistos, UpdtPck)
   End Sub
   Protected Overridable Sub LoadEntityChild(ByVal AddNew As Boolean, ByVal Entidad As String, Optional ByVal UpdtPck As UpdatePackage = Nothing)
      Dim dt As DataTable
      Dim bh As BusinessHelper
      Dim PC() As String
      bh = BusinessHelper.CreateBusinessObject(Entidad)

      ' Both non-new branches read the header key, so this must run after LoadEntityHeader.
      If AddNew Then
         dt = bh.AddNew()
      Else
         If UpdtPck Is Nothing Then
            PC = Me.PrimaryKeyCab
            ' Keeps only child rows whose IDOT equals the header row's value, so only this order's
            ' lines are loaded.
            dt = bh.Filter(New FilterItem(PC(0), Me.HeaderRow(PC(0))), Nothing, Nothing)
         Else
            PC = Me.PrimaryKeyCab
            dt = MergeData(UpdtPck, Entidad, PC, PC, True)
         End If
      End If
      ' The table is stored under the business object's type name.
      Me.Add(bh.GetType.Name, dt)
   End Sub
#End Region
End Class
