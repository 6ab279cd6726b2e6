' Business object for the tbDcmTipoDocumento table, hooked into the engine's AddNew, Validate and
' Update processes. When a record is created, a default counter value for IDTipoDocumento is
' loaded. Validation requires a description. When an added row is saved, its key is taken from the
' chosen counter or the default counter, and the save is rejected if that key already exists.
' Shared helper tasks return an entity's first primary key column name, copy the rows of view
' VFrmEntidadTipoDoc into a DcmDocumentoEntidad table, and read a document type's rows from a view
' the caller names, with Valor cleared.
Option Explicit On

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Classes

Public Class DcmTipoDocumento
  Inherits BusinessHelper

#Region "constructor"

  ''' <summary>
  ''' Table name handed to the base constructor, which binds this object to that table.
  ''' </summary>
  Private Const cnEntidad As String = "tbDcmTipoDocumento"
  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

#End Region

#Region "Addnew"

  '@DOC          Descripción de la clase.
  '@DOC          Entidad: DcmTipoDocumento.
  '<resumen.en>  Tasks before AddNew Process</resumen.en>

  Protected Overrides Sub RegisterAddnewTasks(ByVal AddNewProcess As Process)
    ' The base tasks are registered first, so FillDefaultValues is added after them.
    MyBase.RegisterAddnewTasks(AddNewProcess)
    AddNewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
  End Sub

  <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' Runs AsignarContadorPredeterminado through ProcessServer, so the update process can run the
    ' same task later.
    ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
  End Sub

  <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
    Dim bContador As New Contador
    Dim DatosDefaultCounterValue As New Contador.DatosDefaultCounterValue
    DatosDefaultCounterValue.row = data
    ' The entity name has no "tb" prefix; together with FieldName it tells LoadDefaultCounterValue
    ' which entity's default counter and which field of the row to use.
    DatosDefaultCounterValue.EntityName = "DcmTipoDocumento"
    DatosDefaultCounterValue.FieldName = "IDTipoDocumento"
    ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, DatosDefaultCounterValue, services)
  End Sub

#End Region

#Region "Validate"

  '@DOC          Descripción de la clase.
  '@DOC          Entidad: DcmTipoDocumento.
  '<resumen.en>  Tasks on Validate Process</resumen.en>

  Protected Overrides Sub RegisterValidateTasks(ByVal Validateprocess As Process)
    MyBase.RegisterValidateTasks(Validateprocess)
    Validateprocess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
  End Sub

#Region "Funciones Privadas del Validate base"

  <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' Raises the error when the description column is empty, so the row does not pass validation.
    If Length(data("DescTipoDocuemnto")) = 0 Then ApplicationService.GenerateError("La Descripción del Tipo de Documento es un dato obligatorio.")
  End Sub

#End Region

#End Region

#Region "Update"

  '@DOC          Descripción de la clase.
  '@DOC          Entidad: DcmTipoDocumento.
  '<resumen.en>  Tasks before Update Process</resumen.en>

  Protected Overrides Sub RegisterUpdateTasks(ByVal Updateprocess As Process)
    MyBase.RegisterUpdateTasks(Updateprocess)
    ' The key is settled at save time, so a counter the user picked after AddNew is still
    ' honoured.
    Updateprocess.AddTask(Of DataRow)(AddressOf AsignarValorDesdeContador)
  End Sub

#Region "Funciones Privadas del Updateprocess base"

  <Task()> Public Shared Sub AsignarValorDesdeContador(ByVal data As DataRow, ByVal services As ServiceProvider)
    'En el caso de nuevos registros miramos si se debe asignar un valor desde un contador,
    'si viene toma el valor, en caso contrario cogera el valor por defecto del contador.
    If data.RowState = DataRowState.Added Then
      ' The default counter is loaded only when the user gave neither a key nor a counter, so a
      ' key typed by hand is kept.
      If Length(data("IDTipoDocumento")) = 0 AndAlso Length(data("IDContador")) = 0 Then
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
      End If
      ' A counter, whether chosen or loaded by the previous step, overrides any typed key: with
      ' IDContador set and IDTipoDocumento "5", the key becomes the value CounterValueID returns
      ' for that counter.
      If Length(data("IDContador")) > 0 Then data("IDTipoDocumento") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
      If Length(data("IDTipoDocumento")) > 0 Then
        Dim oTipoDoc As New DcmTipoDocumento
        ' Reads by primary key to reject a duplicate before the insert; the ID is passed as the
        ' message parameter.
        Dim dt As DataTable = oTipoDoc.SelOnPrimaryKey(data("IDTipoDocumento"))
        If Not IsNothing(dt) Then
          If dt.Rows.Count > 0 Then ApplicationService.GenerateError("El Tipo Documento | ya existe.", data("IDTipoDocumento"))
        End If
      Else
        ' Reached when no step produced a key, whether typed, from a chosen counter or from the
        ' default counter.
        ApplicationService.GenerateError("El Tipo Documento es un dato obligatorio.")
      End If
    End If
  End Sub

#End Region

#End Region

#Region "Funciones"

  ''' <summary>
  ''' Uses only the first column of the entity's primary key table; if that table is Nothing, no
  ''' assignment happens and the function returns Nothing.
  ''' </summary>
  <Task()> Public Shared Function ObtenerKeyEntidad(ByVal Entidad As String, ByVal services As ServiceProvider) As String
    Dim oBE As BusinessHelper = BusinessHelper.CreateBusinessObject(Entidad)
    Dim dt As DataTable = oBE.PrimaryKeyTable
    If Not dt Is Nothing Then ObtenerKeyEntidad = dt.Columns(0).ColumnName
  End Function
  <Task()> Public Shared Function ObtenerEntidadTipoDoc(ByVal IDTipoDocumento As Integer, ByVal services As ServiceProvider) As DataTable
    Dim oBEDocEnti As New DcmDocumentoEntidad
    ' The table obtained here supplies the columns for the copied rows, and the view's rows are
    ' appended to it.
    Dim dtDocEnti As DataTable = oBEDocEnti.SelOnPrimaryKey()
    Dim oDE As New Cyrinex.Expertis.Engine.BE.DataEngine
    Dim dt As DataTable = oDE.Filter("VFrmEntidadTipoDoc", New NumberFilterItem("IdTipoDocumento", IDTipoDocumento))
    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
      Dim dr As DataRow, dr1 As DataRow
      ' Each view row is copied field by field, so only the listed columns are carried over.
      For Each dr1 In dt.Rows
        dr = dtDocEnti.NewRow
        dr("IDDocEntidad") = dr1("IDDocEntidad")
        dr("Entidad") = dr1("Entidad")
        dr("IdDocumento") = dr1("IdDocumento")
        dr("Campo1") = dr1("Campo1")
        dr("Valor1") = dr1("Valor1")
        dr("Campo2") = dr1("Campo2")
        dr("Valor2") = dr1("Valor2")
        dr("Campo3") = dr1("Campo3")
        dr("Valor3") = dr1("Valor3")
        dr("Campo4") = dr1("Campo4")
        dr("Valor4") = dr1("Valor4")
        dr("Campo5") = dr1("Campo5")
        dr("Valor5") = dr1("Valor5")
        dr("Campo") = dr1("Campo")
        dr("Valor") = dr1("Valor")
        dtDocEnti.Rows.Add(dr)
      Next
    End If
    ' When the view returns no rows, the table comes back exactly as SelOnPrimaryKey gave it.
    Return dtDocEnti
  End Function

  ''' <summary>
  ''' Bundles the two inputs of GetDatosTipoDocumento into the single data argument a task accepts;
  ''' Serializable lets it be passed by value.
  ''' </summary>
  <Serializable()> _
  Public Class DataGetDatosTipoDoc
    Public IDTipoDocumento As Integer
    Public View As String
    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal IDTipoDocumento As Integer, ByVal View As String)
      Me.New()
      Me.IDTipoDocumento = IDTipoDocumento
      Me.View = View
    End Sub
  End Class
  <Task()> Public Shared Function GetDatosTipoDocumento(ByVal data As DataGetDatosTipoDoc, ByVal services As ServiceProvider) As DataTable
    Dim oDE As New Cyrinex.Expertis.Engine.BE.DataEngine
    Dim dt As DataTable = oDE.Filter(data.View, New NumberFilterItem("IdTipoDocumento", data.IDTipoDocumento))
    Dim dr As DataRow
    ' Select() with no filter returns every row; Valor is cleared in memory only, so the caller
    ' gets the fields without their values.
    For Each dr In dt.Select
      dr("Valor") = DBNull.Value
    Next
    Return dt
  End Function
#End Region

End Class
