Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.Financiero.OleDB

''' <summary>
''' Business rules for tbObraSubtipoTrabajo, keyed by IDTipoObra, IDTipoTrabajo and
''' IDSubTipoTrabajo.
''' </summary>
Public Class ObraSubtipoTrabajo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraSubtipoTrabajo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDTipoObra)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDTipoTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDSubTipoTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescSubTipoTrabajo)
        ' The duplicate lookup is registered after every key part has been checked as
        ' required.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarAnalisis)
    End Sub

    <Task()> Public Shared Sub ValidarIDTipoObra(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDTipoObra")) = 0 Then ApplicationService.GenerateError("El campo Tipo Obra es obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarIDTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IdTipoTrabajo")) = 0 Then ApplicationService.GenerateError("El campo Tipo Trabajo es obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarIDSubTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IdSubTipoTrabajo")) = 0 Then ApplicationService.GenerateError("El campo Subtipo Trabajo es obligatorio.")

    End Sub

    <Task()> Public Shared Sub ValidarDescSubTipoTrabajo(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("DescSubtipoTrabajo")) = 0 Then ApplicationService.GenerateError("La descripción del Subtipo Trabajo es obligatoria.")

    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are checked for a duplicate key. For a modified row, a lookup by an
        ' unchanged key would find the row itself.
        If data.RowState = DataRowState.Added Then
            Dim docKey As New ObraSubtipoTrabajo
            Dim dtClave As DataTable

            dtClave = docKey.SelOnPrimaryKey(data("IDTipoObra"), _
                                             data("IdTipoTrabajo"), _
                                             data("IdSubTipoTrabajo"))

            ' A Nothing table counts as no match. Any returned row means the three-part key is
            ' taken.
            If Not IsNothing(dtClave) AndAlso dtClave.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Tipo SubTrabajo está duplicado.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' IDAnalisis is optional. When it is filled, it must exist in BdgAnalisis, which is looked
    ''' up through a business object created by name.
    ''' </summary>
    <Task()> Public Shared Sub ValidarAnalisis(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Validaciones
        If Length(data("IDAnalisis")) > 0 Then
            Dim oBmt As BusinessHelper = CreateBusinessObject("BdgAnalisis")
            Dim dt As DataTable = oBmt.SelOnPrimaryKey(data("IDAnalisis"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Análisis '|' no se encuentra registrado en la Base de Datos.", data("IDAnalisis"))
            End If
        End If

    End Sub

#End Region

    <Serializable()> _
    Public Class DatosValidaSubTipoTrabajo
        Public IDTipoObra As String
        Public IDTipoTrabajo As String
        Public IDSubTipoTrabajo As String
    End Class

    ''' <summary>
    ''' Raises an error when the subtype does not exist under that type of work and work type.
    ''' Otherwise it returns the matching rows.
    ''' </summary>
    <Task()> Public Shared Function ValidaSubTipoTrabajo(ByVal data As DatosValidaSubTipoTrabajo, ByVal services As ServiceProvider) As DataTable
        Dim docKey As New ObraSubtipoTrabajo
        Dim dtClave As DataTable

        dtClave = docKey.SelOnPrimaryKey(data.IDTipoObra, _
                                         data.IDTipoTrabajo, _
                                         data.IDSubTipoTrabajo)

        If IsNothing(dtClave) OrElse dtClave.Rows.Count = 0 Then
            ' Each | is filled in order by the subtype, type of work and work type.
            ApplicationService.GenerateError("El SubTipo Trabajo | no existe para el Tipo de Obra | y Tipo Trabajo |.", data.IDSubTipoTrabajo, data.IDTipoObra, data.IDTipoTrabajo)
        End If

        Return dtClave
    End Function

    <Serializable()> _
    Public Class stObtenerTrabajoInversion
        Public IDTipoObra As String
        Public IDTipoTrabajo As String
        Public IDSubtipoTrabajo As String
        Public FechaInicioTrabajo As Date
        Public FechaFinTrabajo As Date
    End Class

    ''' <summary>
    ''' Returns True when the subtype's own Inversion flag is set, or when
    ''' vBdgInversionObraFinca has a row of the same type of work, work type and subtype whose
    ''' FechaDesde to FechaHasta range contains the start date. An incomplete key or an unknown
    ''' subtype gives False.
    ''' </summary>
    <Task()> Public Shared Function ObtenerTrabajoEsInversion(ByVal data As stObtenerTrabajoInversion, ByVal services As ServiceProvider) As Boolean
        'en esta funcion se comprobara si los datos pasados por parámetros es un tipo de trabajo
        'de inversión. Debido a que si son de este tipo esta ligados a la Finca entonces.
        If Length(data.IDTipoObra) = 0 OrElse Length(data.IDTipoTrabajo) = 0 OrElse Length(data.IDSubtipoTrabajo) = 0 Then
            ' An incomplete key cannot identify a subtype, so the answer is False rather than
            ' an error.
            Return False
        End If
        'este dato lo necesitamos para comprobar si hay una inversión en la finca ya que si ya hay una no se 
        'podra crear otra en la misma fecha.
        Dim docKey As New ObraSubtipoTrabajo
        Dim dtDatos As DataTable
        dtDatos = docKey.SelOnPrimaryKey(data.IDTipoObra, _
                                         data.IDTipoTrabajo, _
                                         data.IDSubtipoTrabajo)

        ' An unknown subtype gives False here, not an error as in ValidaSubTipoTrabajo.
        If dtDatos Is Nothing OrElse dtDatos.Rows.Count = 0 Then Return False

        'comprobamos si es una inversión
        If dtDatos.Rows(0)("Inversion") = True Then
            Return True
        End If

        ' Si el campo FechaInicioTrabajo viene a null cogerá la fecha del Sistema.
        If Nz(data.FechaInicioTrabajo, CDate(Nothing)) = CDate(Nothing) Then data.FechaInicioTrabajo = Today

        Dim oFil As New Filter

        ' Both bounds are inclusive. A start on day 10 matches a range running from day 1 to
        ' day 10, and also one running from day 10 to day 20.
        oFil.Add("FechaDesde", FilterOperator.LessThanOrEqual, data.FechaInicioTrabajo)
        oFil.Add("FechaHasta", FilterOperator.GreaterThanOrEqual, data.FechaInicioTrabajo)
        oFil.Add("IDTipoObra", FilterOperator.Equal, data.IDTipoObra)
        oFil.Add("IDTipoTrabajo", FilterOperator.Equal, data.IDTipoTrabajo)
        oFil.Add("IDSubtipoTrabajo", FilterOperator.Equal, data.IDSubtipoTrabajo)
        ' Any row of the view for this subtype covering the start date makes the result True.
        dtDatos = New DataEngine().Filter("vBdgInversionObraFinca", oFil, Nothing, Nothing, False, False)
        If Not dtDatos Is Nothing AndAlso dtDatos.Rows.Count > 0 Then
            Return True
        End If

        Return False

    End Function
End Class
