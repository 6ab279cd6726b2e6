' Records SILICIE send errors reported per line. A caller fills a DataGrabarRespuestaErroneaEnvio
' with a send-control ID, the IDs of the entries that were sent and one error message.
' GrabarRespuestaErroneaEnvio turns that into one new tbBdgSilicieControlEnvioLinea row per entry
' ID and hands all the rows to UpdateTable in a single call. The registration overrides only defer
' to the base class, and the rule set adds no rules.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class BdgSilicieControlEnvioLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Passed to the base constructor, so AddNew and UpdateTable in this helper work against this
    ''' entity.
    ''' </summary>
    Const cnEntidad As String = "tbBdgSilicieControlEnvioLinea"

#Region " Constructor "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Interfaz IBusinessObject "
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

    End Sub
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

    End Sub
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

    End Sub
    ''' <summary>
    ''' Builds and returns a rule set with nothing added to it.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
        Dim rules As New Engine.BE.BusinessRules()

        ' Aqu se aaden las reglas de negocio del objeto

        Return rules
    End Function
#End Region

#Region "Procesos específicos de la entidad tbBdgSilicieControlEnvioLinea."

    ''' <summary>
    ''' Graba los registros de control de envío de líneas a SILICIE (tbBdgSilicieControlEnvioLinea) que han dado
    ''' respuesta errónea. Los registros grabados permiten disponer de información sobre los errores anidados a
    ''' nivel de línea que ha sido devueltos.
    ''' </summary>
    ''' <param name="data">Información relativa a los registros procesados.</param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub GrabarRespuestaErroneaEnvio(ByVal data As DataGrabarRespuestaErroneaEnvio, ByVal services As ServiceProvider)

        ' A null argument does nothing: no table is built and UpdateTable is never called.
        If Not data Is Nothing Then
            ' AddNew supplies an empty table with the entity's columns, and the loop below appends
            ' rows to it.
            Dim dtControlEnvioLinea As DataTable = New BdgSilicieControlEnvioLinea().AddNew()
            Dim drControlEnvioLinea As DataRow
            Dim idAsiento As Guid

            ' Adds one row per sent entry, and every row shares the same control ID and error
            ' text. For example, three entry IDs give three rows with the same DescripcionError.
            For Each idAsiento In data.RegistrosEnviados.AsEnumerable()
                drControlEnvioLinea = dtControlEnvioLinea.NewRow()
                ' Each line gets a fresh key, so nothing here stops the same entry ID from being
                ' stored again under another send control.
                drControlEnvioLinea("IDControlEnvioLinea") = Guid.NewGuid()
                drControlEnvioLinea("IDControlEnvio") = data.IdControlEnvio
                drControlEnvioLinea("IDAsiento") = idAsiento
                drControlEnvioLinea("DescripcionError") = data.MensajeError
                dtControlEnvioLinea.Rows.Add(drControlEnvioLinea)
            Next

            ' Runs once, after the loop, so all rows go in one call. An empty RegistrosEnviados
            ' array still reaches this point, with a table that has no rows.
            UpdateTable(dtControlEnvioLinea)
        End If

    End Sub
#End Region

End Class

''' <summary>
''' Serializable parameter object that carries the input of GrabarRespuestaErroneaEnvio.
''' </summary>
<Serializable()> _
Public Class DataGrabarRespuestaErroneaEnvio

    Private _idControlEnvio As Guid
    Private _registrosEnviados() As Guid
    Private _mensajeError As String

    ''' <summary>
    ''' Assigns through the property setters rather than the backing fields.
    ''' </summary>
    Sub New(ByVal idControlEnvio As Guid, ByVal regsEnviados As Guid(), ByVal mensajeError As String)
        Me.IdControlEnvio = idControlEnvio
        Me.RegistrosEnviados = regsEnviados
        Me.MensajeError = mensajeError
    End Sub

#Region "Properties"

    Public Property IdControlEnvio() As Guid
        Get
            Return _idControlEnvio
        End Get
        Set(ByVal value As Guid)
            _idControlEnvio = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the caller's array reference, not a copy, so later edits to that array are seen when
    ''' the rows are built.
    ''' </summary>
    Public Property RegistrosEnviados() As Guid()
        Get
            Return _registrosEnviados
        End Get
        Set(ByVal value As Guid())
            _registrosEnviados = value
        End Set
    End Property

    Public Property MensajeError() As String
        Get
            Return _mensajeError
        End Get
        Set(ByVal value As String)
            _mensajeError = value
        End Set
    End Property

#End Region

End Class
