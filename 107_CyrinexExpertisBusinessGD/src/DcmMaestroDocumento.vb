' Manages document master records and the rows that hang off them. New rows get a key, a counter
' request and unsigned defaults, and picking a document type copies its paths. On save the counter
' number is drawn, the row is stored and new typed documents get entity-link and property rows
' inside a transaction. Shared helpers build or refresh a document with its link and properties,
' link documents to entity keys, and reach a server repository chosen by a parameter. They also
' create records and links from a file table whose name carries a value between hyphens. Option
' Compare Text makes the string comparisons below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General.Contador
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE


Public Class DcmMaestroDocumento
  Inherits BusinessHelper

#Region " Metodos Generador "

  ''' <summary>
  ''' Table name handed to the base helper by the constructor; all SelOnPrimaryKey, AddNewForm and
  ''' Update calls on this class work on it.
  ''' </summary>
  Private Const cnEntidad As String = "tbDcmMaestroDocumento"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  ''' <summary>
  ''' Tasks run after the base ones in registration order: key first, then the counter request, then
  ''' the defaults, each on the same new row.
  ''' </summary>
  Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)

    MyBase.RegisterAddnewTasks(addnewProcess)

    addnewProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)

    addnewProcess.AddTask(Of DataRow)(AddressOf AsignarContador)

    addnewProcess.AddTask(Of DataRow)(AddressOf AsignarDefaultValues)

  End Sub

  ''' <summary>
  ''' A key already present is kept; only an empty or null IDDocumento gets a new autonumeric value.
  ''' The update process reuses this so rows that skipped add-new still get a key before saving.
  ''' </summary>
  <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
    If Length(data("IDDocumento")) = 0 Then
      data("IDDocumento") = AdminData.GetAutoNumeric
    End If
  End Sub

  ''' <summary>
  ''' Passes the row, entity name and counter field NDocumento to LoadDefaultCounterValue. The
  ''' number actually stored is drawn at save time by AsignarContadorAdd from IDContador.
  ''' </summary>
  <Task()> Public Shared Sub AsignarContador(ByVal data As DataRow, ByVal services As ServiceProvider)
    Dim value As New DatosDefaultCounterValue()
    value.row = data
    value.EntityName = "DcmMaestroDocumento"
    value.FieldName = "NDocumento"
    ProcessServer.ExecuteTask(Of DatosDefaultCounterValue)(AddressOf LoadDefaultCounterValue, value, services)
  End Sub


  ''' <summary>
  ''' Every new document starts as CreadoNoFirmado, owned by the session user and dated today with
  ''' no time part.
  ''' </summary>
  <Task()> Public Shared Sub AsignarDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
    data("Estado") = enumEstadoDoc.CreadoNoFirmado
    data("IDUsuario") = AdminData.GetSessionInfo.UserID
    data("FechaAlta") = Today.Date
  End Sub

  ''' <summary>
  ''' Only IDTipoDocumento has a rule, so changing any other field runs no extra logic here.
  ''' </summary>
  Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

    GetBusinessRules = New BusinessRules()

    GetBusinessRules.Add("IDTipoDocumento", AddressOf CambioIDTipoDoc)

  End Function

  ''' <summary>
  ''' Copies URLOrigen into URL, plus URLDestino and NombreComoDesc, from the chosen type. It does
  ''' this only while the document is still CreadoNoFirmado. Clearing the type, an unknown type or a
  ''' document in another state leaves the three fields as they were.
  ''' </summary>
  <Task()> Public Shared Sub CambioIDTipoDoc(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    If Length(data.Value) > 0 AndAlso data.Current("Estado") = enumEstadoDoc.CreadoNoFirmado Then

      Dim oBo As New DcmTipoDocumento
      Dim dt As DataTable
      dt = oBo.SelOnPrimaryKey(data.Value)


      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

        data.Current("URL") = dt.Rows(0)("URLOrigen")
        data.Current("URLDestino") = dt.Rows(0)("URLDestino")
        data.Current("NombreComoDesc") = dt.Rows(0)("NombreComoDesc")

      End If
    End If

  End Sub

  ''' <summary>
  ''' Adds the description check after the base validations; it runs before the update tasks
  ''' registered below.
  ''' </summary>
  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)

    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescDoc)

  End Sub

  ''' <summary>
  ''' An empty or null DescDocumento is reported through ApplicationService.GenerateError with the
  ''' message shown.
  ''' </summary>
  <Task()> Public Shared Sub ValidarDescDoc(ByVal data As DataRow, ByVal services As ServiceProvider)
    If Length(data("DescDocumento")) = 0 Then
      Dim strError As String = "La Descripción del Documento es un dato obligatorio."

      ApplicationService.GenerateError(strError)

    End If
  End Sub


  ''' <summary>
  ''' Order matters: the key is set before the counter and the save, and AñadirDocumento comes last
  ''' because it reads IDDocumento and IDTipoDocumento from the row after the earlier tasks have
  ''' run.
  ''' </summary>
  Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterUpdateTasks(updateProcess)

    updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)

    updateProcess.AddTask(Of DataRow)(AddressOf AsignarContadorAdd)

    updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)

    updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)


    updateProcess.AddTask(Of DataRow)(AddressOf AñadirDocumento)

  End Sub

  ''' <summary>
  ''' Only added rows that carry an IDContador draw a number; existing rows keep their NDocumento. A
  ''' new row without a counter keeps whatever NDocumento it had.
  ''' </summary>
  <Task()> Public Shared Sub AsignarContadorAdd(ByVal data As DataRow, ByVal services As ServiceProvider)

    If data.RowState = DataRowState.Added AndAlso Length(data("IDContador")) > 0 Then
      data("NDocumento") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
    End If

  End Sub


  ''' <summary>
  ''' For an added row with a type, builds the type-driven entity links and property rows through
  ''' AddDocumento, which opens and commits its own transaction.
  ''' </summary>
  <Task()> Public Shared Sub AñadirDocumento(ByVal data As DataRow, ByVal services As ServiceProvider)
    If data.RowState = DataRowState.Added AndAlso Length(data("IDTipoDocumento")) > 0 Then
      'añadimos el documento
      Dim oData As New DataAddDoc(data("IDDocumento"), data("IDTipoDocumento"))
      ProcessServer.ExecuteTask(Of DataAddDoc)(AddressOf AddDocumento, oData, services)
    End If
  End Sub

#End Region


#Region "Metodos Para Cargar Documentacion Desde Codigo"

  ''' <summary>
  ''' Parameter for AddEntidadesDocumento and AddPropiedadesDocumento. DtPK means the entity key row
  ''' for the first and the property values table for the second; ActualizarInfo asks the first to
  ''' reuse an existing link.
  ''' </summary>
  <Serializable()> _
  Public Class DataAddComun
    Public IDDocumento As Integer
    Public IDTipoDocumento As Integer
    Public DtPK As DataTable
    Public Entidad As String
    Public ActualizarInfo As Boolean
    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal IDDocumento As Integer, ByVal IDTipoDocumento As Integer, ByVal DTPK As DataTable, Optional ByVal Entidad As String = "", _
                   Optional ByVal ActualizarInfo As Boolean = False)
      MyBase.New()
      Me.IDDocumento = IDDocumento
      Me.IDTipoDocumento = IDTipoDocumento
      Me.DtPK = DTPK
      Me.Entidad = Entidad
      Me.ActualizarInfo = ActualizarInfo
    End Sub
  End Class

  ''' <summary>
  ''' Works in two modes. With Entidad it reuses or creates one link row for the document and that
  ''' entity and fills up to five Campo/Valor pairs. Without Entidad it writes one link row per line
  ''' of the document type, naming the fields but setting no values.
  ''' </summary>
  <Task()> Public Shared Sub AddEntidadesDocumento(ByVal data As DataAddComun, ByVal services As ServiceProvider)

    Dim dtDocEntidad As DataTable = Nothing
    Dim bo As New DcmDocumentoEntidad
    Dim dtDocTipo As DataTable
    Dim boTDL As New DcmTipoDocumentoLinea

    Dim fTDL As New Filter
    fTDL.Add("IDTipoDocumento", data.IDTipoDocumento)

    If Length(data.Entidad) > 0 Then

      ' Only when ActualizarInfo is set is an existing link for this document and entity looked
      ' up; otherwise dtDocEntidad stays Nothing and a new row is built.
      If data.ActualizarInfo Then
        Dim fDE As New Filter
        fDE.Add("IdDocumento", data.IDDocumento)
        fDE.Add("Entidad", data.Entidad)
        dtDocEntidad = bo.Filter(fDE)
      End If

      ' No existing link: a new single-row table is made with a fresh autonumeric key, the
      ' document id and the entity name.
      If dtDocEntidad Is Nothing OrElse dtDocEntidad.Rows.Count = 0 Then
        dtDocEntidad = bo.AddNewForm
        dtDocEntidad.Rows(0)("IDDocEntidad") = AdminData.GetAutoNumeric
        dtDocEntidad.Rows(0)("IDDocumento") = data.IDDocumento
        dtDocEntidad.Rows(0)("Entidad") = data.Entidad
      End If


      ' The filter now holds both type and entity, so dtDocTipo holds only the type line for this
      ' entity.
      fTDL.Add("Entidad", data.Entidad)
      dtDocTipo = boTDL.Filter(fTDL)

      Dim boCab As BusinessHelper
      Dim dtCab As DataTable
      Dim bo2 As New DataEngine
      Dim dt As DataTable
      'Comprobamos que el bo de la Entidad a bindar está dado de alta
      dt = bo2.Filter("xEntity", New StringFilterItem("Entidad", data.Entidad))
      'Si existe continuamos con la asociación
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        'Creamos instancia del bo 
        boCab = BusinessHelper.CreateBusinessObject(data.Entidad)
        ' Values are filled only when the entity is registered in xEntity and the line query
        ' returned a table; dtCab is the entity row selected by the key in DtPK.
        If Not dtDocTipo Is Nothing Then
          dtCab = boCab.SelOnPrimaryKey(data.DtPK)
          ' When the type configures this entity, each non-empty CampoN names a column of the
          ' entity row. For example, Campo1 = IDCliente stores IDCliente in Campo1 and that row's
          ' IDCliente value in Valor1; empty slots are skipped and stay unset.
          If dtDocTipo.Rows.Count > 0 Then
            If Length(dtDocTipo.Rows(0)("Campo1")) > 0 Then
              dtDocEntidad.Rows(0)("Campo1") = dtDocTipo.Rows(0)("Campo1")
              dtDocEntidad.Rows(0)("Valor1") = dtCab.Rows(0).Item(dtDocEntidad.Rows(0)("Campo1"))
            End If
            If Length(dtDocTipo.Rows(0)("Campo2")) > 0 Then
              dtDocEntidad.Rows(0)("Campo2") = dtDocTipo.Rows(0)("Campo2")
              dtDocEntidad.Rows(0)("Valor2") = dtCab.Rows(0).Item(dtDocEntidad.Rows(0)("Campo2"))
            End If
            If Length(dtDocTipo.Rows(0)("Campo3")) > 0 Then
              dtDocEntidad.Rows(0)("Campo3") = dtDocTipo.Rows(0)("Campo3")
              dtDocEntidad.Rows(0)("Valor3") = dtCab.Rows(0).Item(dtDocEntidad.Rows(0)("Campo3"))
            End If
            If Length(dtDocTipo.Rows(0)("Campo4")) > 0 Then
              dtDocEntidad.Rows(0)("Campo4") = dtDocTipo.Rows(0)("Campo4")
              dtDocEntidad.Rows(0)("Valor4") = dtCab.Rows(0).Item(dtDocEntidad.Rows(0)("Campo4"))
            End If
            If Length(dtDocTipo.Rows(0)("Campo5")) > 0 Then
              dtDocEntidad.Rows(0)("Campo5") = dtDocTipo.Rows(0)("Campo5")
              dtDocEntidad.Rows(0)("Valor5") = dtCab.Rows(0).Item(dtDocEntidad.Rows(0)("Campo5"))
            End If
          Else
            ' With no type line for the entity, each DtPK column becomes a pair in column order.
            ' Key columns A and B give Campo1 = A, Valor1 = the entity row's A, then Campo2 = B,
            ' Valor2 = its B.
            Dim cont As Integer = 0
            For Each col As DataColumn In data.DtPK.Columns
              dtDocEntidad.Rows(0)("Campo" & cont + 1) = col.ColumnName
              dtDocEntidad.Rows(0)("Valor" & cont + 1) = dtCab.Rows(0)(col.ColumnName)
              cont += 1
            Next
          End If
        End If
      End If

      ' Saved even when the entity is not in xEntity, in which case the link holds only the
      ' document and entity.
      bo.Update(dtDocEntidad)
    Else
      ' Here fTDL holds only the type, so every line of the type is used, whatever its entity.
      dtDocTipo = boTDL.Filter(fTDL)
      If Not dtDocTipo Is Nothing AndAlso dtDocTipo.Rows.Count > 0 Then
        ' Each line gets its own new row with a fresh key, saved through UpdateTable straight
        ' after it is built.
        For Each oRow As DataRow In dtDocTipo.Rows
          dtDocEntidad = bo.AddNewForm

          dtDocEntidad.Rows(0)("IDDocEntidad") = AdminData.GetAutoNumeric
          dtDocEntidad.Rows(0)("IdDocumento") = data.IDDocumento
          dtDocEntidad.Rows(0)("Entidad") = oRow("Entidad")
          If Length(oRow("Campo1")) > 0 Then dtDocEntidad.Rows(0)("Campo1") = oRow("Campo1")
          If Length(oRow("Campo2")) > 0 Then dtDocEntidad.Rows(0)("Campo2") = oRow("Campo2")
          If Length(oRow("Campo3")) > 0 Then dtDocEntidad.Rows(0)("Campo3") = oRow("Campo3")
          If Length(oRow("Campo4")) > 0 Then dtDocEntidad.Rows(0)("Campo4") = oRow("Campo4")
          If Length(oRow("Campo5")) > 0 Then dtDocEntidad.Rows(0)("Campo5") = oRow("Campo5")
          BusinessHelper.UpdateTable(dtDocEntidad)
        Next
      End If
    End If

  End Sub

  ''' <summary>
  ''' With no DtPK rows, the property list comes from the type's DcmPropiedad rows and no values are
  ''' copied. Otherwise the given table is copied and its Valor column supplies the values.
  ''' </summary>
  <Task()> Public Shared Sub AddPropiedadesDocumento(ByVal data As DataAddComun, ByVal services As ServiceProvider)

    Dim dtDocProp As DataTable
    Dim TieneCamposBackup As Boolean

    If IsNothing(data.DtPK) OrElse data.DtPK.Rows.Count = 0 Then
      Dim f As New Filter
      f.Add("IDTipoDocumento", data.IDTipoDocumento)
      Dim boProp As New DcmPropiedad
      dtDocProp = boProp.Filter(f)
    Else
      dtDocProp = data.DtPK.Copy
      TieneCamposBackup = True
    End If

    If Not dtDocProp Is Nothing AndAlso dtDocProp.Rows.Count > 0 Then

      Dim bo As New DcmDocumentoPropiedadValor
      Dim dt As DataTable = bo.Filter(New FilterItem("IDDocumento", FilterOperator.Equal, data.IDDocumento))

      ' The document already has property rows. Only rows whose IDPropiedad appears in the given
      ' table take its Valor; properties in the input that the document lacks are not added in
      ' this branch. The table is saved either way.
      If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
        'Actualizar las propiedades existentes del doc.
        Dim oRowAct() As DataRow
        For Each dr As DataRow In dt.Select()
          ' Builds a numeric filter expression, e.g. IDPropiedad 12 gives "IDPropiedad = 12".
          oRowAct = dtDocProp.Select("IDPropiedad = " & dr("IDPropiedad"))
          If TieneCamposBackup AndAlso oRowAct.Length > 0 Then dr("Valor") = oRowAct(0)("Valor")
        Next
        bo.Update(dt)
      Else

        'Grabamos en documento de propiedades los datos del tipo de documento.
        Dim dtNewRelEntProp As DataTable = bo.AddNew()
        Dim dr As DataRow
        For Each drOrigen As DataRow In dtDocProp.Rows
          dr = dtNewRelEntProp.NewRow
          dr("IdDocumento") = data.IDDocumento
          dr("IdPropiedad") = drOrigen("IdPropiedad")
          If TieneCamposBackup Then dr("Valor") = drOrigen("Valor")
          dtNewRelEntProp.Rows.Add(dr)
        Next
        bo.Update(dtNewRelEntProp)
      End If
    End If

  End Sub


  ''' <summary>
  ''' Writes one link row per row of data.PK. Every PK column becomes a Campo/Valor pair by
  ''' position, with Contador reset to 1 for each row. All rows are saved together through
  ''' UpdateTable.
  ''' </summary>
  <Task()> Public Shared Sub AddDocumentoEntidad(ByVal data As DataAddDocEnt, ByVal services As ServiceProvider)

    Dim Contador As Integer = 1
    Dim dt As DataTable = (New DcmDocumentoEntidad).AddNew

    If Not dt Is Nothing Then
      Dim oRow As DataRow
      For Each dr As DataRow In data.PK.Rows
        oRow = dt.NewRow
        Contador = 1
        oRow("IDdocEntidad") = AdminData.GetAutoNumeric
        oRow("Entidad") = data.Entidad
        oRow("IDDocumento") = data.IDDocumento
        For Each dc As DataColumn In data.PK.Columns
          oRow("Campo" & Contador) = dc.ColumnName
          oRow("Valor" & Contador) = dr.Item(dc.ColumnName)
          Contador += 1
        Next
        dt.Rows.Add(oRow)
      Next
      BusinessHelper.UpdateTable(dt)
    End If

  End Sub

  ''' <summary>
  ''' Parameter for AddDocumentoEntidad: the document, a table of entity key rows, and the entity
  ''' they belong to.
  ''' </summary>
  <Serializable()> _
  Public Class DataAddDocEnt
    Public IDDocumento As Integer
    Public PK As DataTable
    Public Entidad As String
    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal IDDocumento As Integer, ByVal PK As DataTable, ByVal Entidad As String)
      MyBase.New()
      Me.IDDocumento = IDDocumento
      Me.PK = PK
      Me.Entidad = Entidad
    End Sub
  End Class

  <Serializable()> Public Class DataAddDoc
    Public IDDocumento As Integer
    Public IDTipoDocumento As Integer
    Public Sub New()
      MyBase.New()
    End Sub
    Public Sub New(ByVal IDDocumento As Integer, ByVal IDTipoDocumento As Integer)
      MyBase.New()
      Me.IDDocumento = IDDocumento
      Me.IDTipoDocumento = IDTipoDocumento
    End Sub
  End Class

  ''' <summary>
  ''' Wraps entity links and properties in one transaction. DtPK Nothing and Entidad empty send both
  ''' tasks down their type-driven branches.
  ''' </summary>
  <Task()> Public Shared Sub AddDocumento(ByVal data As DataAddDoc, ByVal services As ServiceProvider)

    ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

    Dim oData As New DataAddComun(data.IDDocumento, data.IDTipoDocumento, Nothing)
    'Grabamos en entidades
    ProcessServer.ExecuteTask(Of DataAddComun)(AddressOf AddEntidadesDocumento, oData, services)
    'grabamos en propiedades
    ProcessServer.ExecuteTask(Of DataAddComun)(AddressOf AddPropiedadesDocumento, oData, services)

    ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
  End Sub

  ''' <summary>
  ''' Full document description for AddDocumentoDt. IDDocumento -1 means create a new record, and
  ''' IDTipoDocumento -1 keeps the stored type.
  ''' </summary>
  <Serializable()> Public Class DataAddDocComplete
    Public DescDocumento As String
    Public URL As String
    Public URLDestino As String
    Public Estado As Integer
    Public IDTipoDocumento As Integer
    Public FechaDocumento As Date
    Public EntidadDocumento As DataTable
    Public EntidadDoc As String
    Public Propiedades As DataTable
    Public IDDocumento As Integer

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal DescDocumento As String, ByVal URL As String, ByVal URLDestino As String, ByVal Estado As Integer, ByVal IDTipoDocumento As Integer, _
    ByVal FechaDocumento As Date, ByVal EntidadDocumento As DataTable, ByVal EntidadDoc As String, Optional ByVal Propiedades As DataTable = Nothing, _
    Optional ByVal IDDocumento As Integer = -1)
      MyBase.New()
      Me.DescDocumento = DescDocumento
      Me.URL = URL
      Me.URLDestino = URLDestino
      Me.Estado = Estado
      Me.IDTipoDocumento = IDTipoDocumento
      Me.FechaDocumento = FechaDocumento
      Me.EntidadDocumento = EntidadDocumento
      Me.EntidadDoc = EntidadDoc
      Me.Propiedades = Propiedades
      Me.IDDocumento = IDDocumento
    End Sub
  End Class

  ''' <summary>
  ''' Creates or reloads the master, overwrites description, URLs, state and user, and saves it
  ''' through this class's Update. It then refreshes the entity link and property values, all inside
  ''' one transaction. If the id is not found nothing is changed and the empty table is returned
  ''' after the commit.
  ''' </summary>
  <Task()> Public Shared Function AddDocumentoDt(ByVal data As DataAddDocComplete, ByVal services As ServiceProvider) As DataTable
    'comenzamos la transaccion
    ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

    Dim dt As DataTable

    ' -1 is the constructor's default for IDDocumento, so callers that omit it get a new record.
    If data.IDDocumento = -1 Then
      dt = (New DcmMaestroDocumento).AddNewForm
    Else
      dt = (New DcmMaestroDocumento).SelOnPrimaryKey(data.IDDocumento)
    End If

    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
      dt.Rows(0)("DescDocumento") = data.DescDocumento
      dt.Rows(0)("URL") = data.URL
      dt.Rows(0)("URLDestino") = data.URLDestino
      dt.Rows(0)("Estado") = data.Estado

      dt.Rows(0)("IdUsuario") = AdminData.GetSessionInfo.UserID

      If data.IDTipoDocumento <> -1 Then
        dt.Rows(0)("IdTipoDocumento") = data.IDTipoDocumento
      End If

      ' A FechaDocumento left at the Date default keeps the stored date.
      If data.FechaDocumento <> Nothing Then dt.Rows(0)("FechaDocumento") = data.FechaDocumento
      ' dt is replaced by the table Update returns, and IDDocumento is read from it below, so a
      ' new record's key comes from the saved row.
      dt = (New DcmMaestroDocumento).Update(dt)

      Dim oData As New DataAddComun
      oData.IDDocumento = dt.Rows(0)("IDDocumento")
      oData.IDTipoDocumento = data.IDTipoDocumento
      ' When the caller passed -1, the type comes from the stored row so the links and properties
      ' still follow the document's type.
      If data.IDTipoDocumento = -1 AndAlso Length(dt.Rows(0)("IDTipoDocumento")) > 0 Then oData.IDTipoDocumento = dt.Rows(0)("IDTipoDocumento")
      oData.DtPK = data.EntidadDocumento
      oData.Entidad = data.EntidadDoc
      ' ActualizarInfo True makes AddEntidadesDocumento reuse the existing link for this entity
      ' instead of adding a second one.
      oData.ActualizarInfo = True
      'Grabamos en entidades
      ProcessServer.ExecuteTask(Of DataAddComun)(AddressOf AddEntidadesDocumento, oData, services)

      ' For properties, Propiedades replaces DtPK and Entidad is cleared. A Nothing Propiedades
      ' falls back to the type's default property list.
      oData.DtPK = data.Propiedades
      oData.Entidad = String.Empty
      'grabamos en propiedades
      ProcessServer.ExecuteTask(Of DataAddComun)(AddressOf AddPropiedadesDocumento, oData, services)

    End If

    ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
    Return dt

  End Function

  ''' <summary>
  ''' Parameter for VinculaDocumentosConEntidad: Dt supplies IDDocumento values and DtPk the entity
  ''' key rows shared by all of them.
  ''' </summary>
  <Serializable()> _
  Public Class DataVinculaDoc
    Public Dt As DataTable
    Public DtPk As DataTable
    Public Entidad As String

    Public Sub New()
      MyBase.New()
    End Sub

    Public Sub New(ByVal Dt As DataTable, ByVal DtPK As DataTable, ByVal Entidad As String)
      MyBase.New()
      Me.Dt = Dt
      Me.DtPk = DtPK
      Me.Entidad = Entidad
    End Sub
  End Class

  ''' <summary>
  ''' Every document row is linked to every key row, so 2 documents and 3 key rows give 6 link rows.
  ''' A Nothing Dt writes nothing.
  ''' </summary>
  <Task()> Public Shared Sub VinculaDocumentosConEntidad(ByVal data As DataVinculaDoc, ByVal services As ServiceProvider)
    If Not data.Dt Is Nothing Then
      Dim oData As DataAddDocEnt
      For Each oRow As DataRow In data.Dt.Rows
        oData = New DataAddDocEnt(oRow("IDDocumento"), data.DtPk, data.Entidad)
        ProcessServer.ExecuteTask(Of DataAddDocEnt)(AddressOf AddDocumentoEntidad, oData, services)
      Next
    End If
  End Sub

  ''' <summary>
  ''' Reads xUser through the data engine with no filter condition and CUsuario as the last
  ''' argument.
  ''' </summary>
  <Task()> Public Shared Function GetxUser(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
    Return New DataEngine().Filter("xUser", Nothing, , "CUsuario")
  End Function

#End Region

#Region "Metodos para documentos del servidor"

''' <summary>
''' A repository is built on each call from the current parameter, so a change to GDRepoType takes
''' effect on the next call.
''' </summary>
Private Shared Function GetRepository() As DocumentRepository
  Dim repoType As RepositoryType = GetRepositoryType()
  Return DocumentRepository.Create(repoType)
End Function

''' <summary>
''' Parameter GDRepoType holds the repository type as text for Enum.Parse. A missing row returns
''' Nothing, which for an enum is its zero value; text that does not parse throws from Enum.Parse.
''' </summary>
Private Shared Function GetRepositoryType() As RepositoryType
  Dim p As New Parametro
  Dim dt As DataTable
  dt = p.SelOnPrimaryKey("GDRepoType")
  If dt.Rows.Count = 0 Then
    Return Nothing
  Else
    Return CType([Enum].Parse(GetType(RepositoryType), dt.Rows(0)("Valor").ToString), RepositoryType)
  End If
End Function


''' <summary>
''' Hands the whole request to the configured repository's CopyToRepository.
''' </summary>
<Task()> Public Shared Sub AddDocumentoServidor(ByVal data As AddDocumentoServidorData, ByVal services As ServiceProvider)

  Dim repo As DocumentRepository = GetRepository()
  repo.CopyToRepository(data)

End Sub

''' <summary>
''' Returns the document bytes the configured repository gives for URLDestino.
''' </summary>
<Task()> Public Shared Function GetDocumentoServidor(ByVal URLDestino As String, ByVal services As ServiceProvider) As Byte()

  Dim repo As DocumentRepository = GetRepository()
  Dim bytes As Byte() = repo.GetDocument(URLDestino)

  Return bytes

End Function

''' <summary>
''' Asks the configured repository whether the given full file name exists.
''' </summary>
<Task()> Public Shared Function ExisteDocumento(ByVal fullFilename As String, ByVal services As ServiceProvider) As Boolean

  Dim repo As DocumentRepository = GetRepository()
  Return repo.Exists(fullFilename)

End Function

#End Region

#Region "Métodos GED"

''' <summary>
''' Builds a signed master record from the first row of the file table, using NDocumento as both
''' description and title. It fills template, mark, date and user defaults, saves it, and returns
''' the new IdDocumento.
''' </summary>
<Task()> Public Shared Function CrearRegMaestroDocumento(ByVal dtfich As DataTable, ByVal services As ServiceProvider) As Integer
  Dim bo As New DcmMaestroDocumento
  Dim dt As DataTable

  dt = bo.AddNewForm
  dt.Rows(0)("IdDocumento") = AdminData.GetAutoNumeric
  dt.Rows(0)("DescDocumento") = dtfich.Rows(0)("NDocumento")
  dt.Rows(0)("URL") = dtfich.Rows(0)("Fichero")
  dt.Rows(0)("IdTipoDocumento") = dtfich.Rows(0)("IDTipoDocumento")

  'valors por defecto
  dt.Rows(0)("Plantilla") = 0
  dt.Rows(0)("Titulo") = dtfich.Rows(0)("NDocumento")
  dt.Rows(0)("FechaAlta") = Date.Today
  dt.Rows(0)("IdUsuario") = AdminData.GetSessionInfo.UserID
  dt.Rows(0)("Marca") = 0
  dt.Rows(0)("Estado") = enumEstadoDoc.CreadoFirmado

  ' URLDestino is set only when the file has a type: the type's URLDestino plus the file name with
  ' its leading separator. For example, Docs plus \a.pdf gives Docs\a.pdf.
  If Not IsDBNull(dtfich.Rows(0)("IDTipoDocumento")) Then
    Dim rutaorigen As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf ObtenerURLDestinoTipoDoc, dtfich.Rows(0)("IDTipoDocumento"), services)
    Dim nombrefichero As String = ProcessServer.ExecuteTask(Of String, String)(AddressOf ObtenerNombreFichero, dtfich.Rows(0)("Fichero"), services)

    dt.Rows(0)("URLDestino") = rutaorigen & nombrefichero
  End If

  'grabar
  bo.Update(dt)
  Return dt.Rows(0)("IdDocumento")
End Function

''' <summary>
''' Keeps the text from the last backslash or platform separator onward, separator included. For
''' C:\in\a.pdf (length 11, last separator at 5), Right(…, 6) gives \a.pdf; with no separator the
''' index is -1 and the whole string is returned.
''' </summary>
<Task()> Public Shared Function ObtenerNombreFichero(ByVal urlFicheroOrigen As String, ByVal services As ServiceProvider) As String
  Dim ultimabarra As String
  ObtenerNombreFichero = ""
  ultimabarra = urlFicheroOrigen.LastIndexOfAny(New Char() {"\"c, IO.Path.DirectorySeparatorChar})
  ObtenerNombreFichero = Right(urlFicheroOrigen, urlFicheroOrigen.Length - ultimabarra)

End Function

''' <summary>
''' Looks up the type by its key given as text; an unknown type returns an empty string.
''' </summary>
<Task()> Public Shared Function ObtenerURLDestinoTipoDoc(ByVal TipoDoc As String, ByVal services As ServiceProvider) As String
  ObtenerURLDestinoTipoDoc = ""

  'Cargando los datos del tipo de documento
  Dim dt As DataTable
  dt = (New DcmTipoDocumento).SelOnPrimaryKey(TipoDoc)

  If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
    'obteniendo la url destino de la negociacion
    ObtenerURLDestinoTipoDoc = dt.Rows(0)("URLDestino")
  End If

End Function


''' <summary>
''' Parameter for CrearRelacionEntidad: the file table, whose first row is read, and the document id
''' to link.
''' </summary>
<Serializable()> Public Class DataCrearRelacion
  Public dtFichero As DataTable
  Public IDDoc As Integer

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal dtFichero As DataTable, ByVal IDDoc As Integer)
    MyBase.New()
    Me.dtFichero = dtFichero
    Me.IDDoc = IDDoc
  End Sub
End Class
''' <summary>
''' Parameter for ObtenerIDEntidad; ValorCampos holds ";"-separated values matched by position to
''' the type's configured fields.
''' </summary>
<Serializable()> Public Class DataObtenerEntidad
  Public Entidad As String
  Public TipoDocumento As String
  Public ValorCampos As String

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal Entidad As String, ByVal TipoDocumento As String, ByVal ValorCampos As String)
    MyBase.New()
    Me.Entidad = Entidad
    Me.TipoDocumento = TipoDocumento
    Me.ValorCampos = ValorCampos
  End Sub
End Class


'Proceso que crea la relacion Doc - entidad
<Task()> Public Shared Function CrearRelacionEntidad(ByVal info As DataCrearRelacion, ByVal services As ServiceProvider) As Integer
  ' Creates link rows for the document using only Campo1/Valor1: the first primary-key column name
  ' and the value ObtenerIDEntidad finds, or empty when nothing matches. It returns -1 when the
  ' chosen path completes and 1 after reporting an error.
  Dim bo As New DcmDocumentoEntidad
  Dim dtschemaDoc As DataTable
  Dim dtschemaEntidad As DataTable
  Dim boent As BusinessHelper
  Dim dtLinea As DataTable
  Dim id As String
  Dim tipodoc As DcmTipoDocumentoLinea
  Dim f As Filter
  Dim drLinea As DataRow
  Dim id2 As String
  Dim data As DataObtenerEntidad
  Dim data2 As DataObtenerEntidad


  Try
    ' An explicit Entidad on the file wins; only without it are all lines of the file's type used.
    If Length(info.dtFichero.Rows(0)("Entidad")) > 0 Then

      'creacion boent
      boent = BusinessHelper.CreateBusinessObject(info.dtFichero.Rows(0)("Entidad"))

      dtschemaEntidad = boent.PrimaryKeyTable
      dtschemaDoc = bo.AddNewForm
      dtschemaDoc.Rows(0)("idDocEntidad") = AdminData.GetAutoNumeric

      dtschemaDoc.Rows(0)("Entidad") = info.dtFichero.Rows(0)("Entidad")
      dtschemaDoc.Rows(0)("IdDocumento") = info.IDDoc
      dtschemaDoc.Rows(0)("Campo1") = dtschemaEntidad.Columns(0).ColumnName

      data = New DcmMaestroDocumento.DataObtenerEntidad
      data.Entidad = info.dtFichero.Rows(0)("Entidad")
      data.TipoDocumento = info.dtFichero.Rows(0)("IDTipoDocumento")
      ' The search value is the part of NDocumento between hyphens, e.g. FAC-00123-2 gives 00123.
      data.ValorCampos = ProcessServer.ExecuteTask(Of String, String)(AddressOf ObtenerNDocumento, info.dtFichero.Rows(0)("NDocumento"), services)
      id = ProcessServer.ExecuteTask(Of DataObtenerEntidad, String)(AddressOf ObtenerIDEntidad, data, services)

      dtschemaDoc.Rows(0)("Valor1") = id
      'grabamos la relacion
      bo.Update(dtschemaDoc)

    ElseIf Length(info.dtFichero.Rows(0)("IDTipoDocumento")) > 0 Then

      tipodoc = New DcmTipoDocumentoLinea
      f = New Filter

      f.Add("IDTipoDocumento", info.dtFichero.Rows(0)("IDTipoDocumento"))

      dtLinea = tipodoc.Filter(f)

      ' One link row per type line, each saved on its own; a type with no lines writes nothing.
      For Each drLinea In dtLinea.Rows
        'creacion boent
        boent = BusinessHelper.CreateBusinessObject(drLinea("Entidad"))

        dtschemaEntidad = boent.PrimaryKeyTable
        dtschemaDoc = bo.AddNewForm
        dtschemaDoc.Rows(0)("idDocEntidad") = AdminData.GetAutoNumeric

        dtschemaDoc.Rows(0)("Entidad") = drLinea("Entidad")
        dtschemaDoc.Rows(0)("IdDocumento") = info.IDDoc
        dtschemaDoc.Rows(0)("Campo1") = dtschemaEntidad.Columns(0).ColumnName

        data2 = New DcmMaestroDocumento.DataObtenerEntidad
        data2.Entidad = drLinea("Entidad")
        data2.TipoDocumento = info.dtFichero.Rows(0)("IDTipoDocumento")
        data2.ValorCampos = ProcessServer.ExecuteTask(Of String, String)(AddressOf ObtenerNDocumento, info.dtFichero.Rows(0)("NDocumento"), services)
        id2 = ProcessServer.ExecuteTask(Of DataObtenerEntidad, String)(AddressOf ObtenerIDEntidad, data2, services)
        dtschemaDoc.Rows(0)("Valor1") = id2
        'grabamos la relacion
        bo.Update(dtschemaDoc)
      Next
    End If
    ' -1 signals the path finished; the catch reports the message and returns 1.
    Return -1
  Catch ex As Exception
    ApplicationService.GenerateError("Error al crear la relación del documento con la entidad: " & ex.Message)
    Return 1
  End Try
End Function


''' <summary>
''' Finds the entity row whose configured fields match the ";"-separated values and returns its
''' first primary-key column. A missing input or no match gives an empty string; errors are raised.
''' </summary>
<Task()> Public Shared Function ObtenerIDEntidad(ByVal info As DataObtenerEntidad, ByVal services As ServiceProvider) As String
  Dim f As New Filter

  Dim ltValores As New ArrayList
  Dim ltCampos As New ArrayList

  Dim dtCamposEntidad As DataTable
  Dim dtschemaEntidad As DataTable

  Dim bo As BusinessHelper

  Dim tipodoc As DcmTipoDocumentoLinea

  'Instanciamos la linea
  tipodoc = New DcmTipoDocumentoLinea

  Try

    If Length(info.Entidad) > 0 Then
      Dim IDTipodoc As Integer

      ' The type must be present and numeric; a non-numeric type is reported and an empty result
      ' returned, and a missing type returns empty directly.
      If Length(info.TipoDocumento) > 0 Then
        If IsNumeric(info.TipoDocumento) Then
          IDTipodoc = Convert.ToInt32(info.TipoDocumento)
        Else
          ApplicationService.GenerateError("El tipo documento tiene que ser un valor numérico.")
          Return String.Empty
        End If
      Else
        Return String.Empty
      End If

      Dim valorCampos As String = info.ValorCampos
      Dim i As Integer


      'creacion boent
      bo = BusinessHelper.CreateBusinessObject(info.Entidad)

      'cargado array con la clave de la venta
      i = valorCampos.IndexOf(";")

      ' Splits on ";" using 1-based Mid: "A;B;C" gives A, then B, then the remainder C. Empty
      ' segments are kept, so "A;;B" gives A, an empty value and B.
      If i = -1 Then
        ltValores.Add(valorCampos)
      Else
        Do Until i = -1
          ltValores.Add(Mid(valorCampos, 1, i))
          valorCampos = Mid(valorCampos, i + 2)
          i = valorCampos.IndexOf(";")
        Loop
        ltValores.Add(valorCampos)
      End If

      ''Consultamos en la linea para saber los campos de la entidad
      f.Add("IdTipoDocumento", IDTipodoc)
      ' Reads the type line for this type and entity; only its first row is used below.
      f.Add("Entidad", info.Entidad)
      dtCamposEntidad = tipodoc.Filter(f)

      '' Si hemos cargado los campos de la entidad procedemos
      If dtCamposEntidad.Rows.Count > 0 Then

        'Recorremos los campos de la entidad
        For i = 3 To dtCamposEntidad.Columns.Count - 1
          'Si el campo no es nulo, procedemos a cargar el arraylist de los campos
          If Not IsDBNull(dtCamposEntidad.Rows(0)(i)) AndAlso dtCamposEntidad.Rows(0)(i) <> "" Then
            ' From the fourth column onward, every non-null, non-empty value is taken as a field
            ' name in column order.
            ltCampos.Add(dtCamposEntidad.Rows(0)(i))
          End If
        Next

        If ltCampos.Count > 0 Then
          ' Clears the type and entity conditions so only the field/value pairs filter the entity.
          f.Clear()

          ' Values pair with fields by position. Fewer values than fields filters on the leading
          ' fields only. More values than fields throws here, and the error reaches the caller.
          For i = 0 To ltValores.Count - 1 Step 1
            f.Add(ltCampos(i), ltValores(i))
          Next

          dtCamposEntidad.Dispose()

          dtCamposEntidad = bo.Filter(f)

          '' cargamos el schema de la entidad
          dtschemaEntidad = bo.PrimaryKeyTable

          ' Only the first matching entity row is used, returning its value in the first
          ' primary-key column.
          If dtCamposEntidad.Rows.Count > 0 Then
            'obtenermos el id a grabar
            Return dtCamposEntidad.Rows(0)(dtschemaEntidad.Columns(0).ColumnName)
          Else
            Return String.Empty
          End If
        Else
          Return String.Empty
        End If
      Else
        Return String.Empty
      End If
    Else
      Return String.Empty
    End If
  Catch ex As Exception
    ' Rethrows with the original stack so callers see the underlying error.
    Throw
  End Try

End Function


''' <summary>
''' Returns the text between the first and second hyphen. For FAC-00123-2, pos 3 gives 00123-2, then
''' the next hyphen at 5 leaves 00123. One hyphen keeps everything after it, and none gives an empty
''' string.
''' </summary>
<Task()> Public Shared Function ObtenerNDocumento(ByVal nombredoc As String, ByVal services As ServiceProvider) As String
  Dim docFinal As String = nombredoc
  Dim pos As Integer = docFinal.IndexOf("-")

  If pos > -1 Then
    docFinal = docFinal.Substring(pos + 1)
    pos = docFinal.IndexOf("-")

    If pos > -1 Then
      docFinal = Mid(docFinal, 1, pos)
    End If
  Else
    docFinal = String.Empty
  End If

  Return docFinal
End Function

#End Region

End Class
