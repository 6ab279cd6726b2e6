' Checks rows of this entity before they are saved, building on the BusinessHelper validation
' process. RegisterValidateTasks appends four shared DataRow tasks after the base ones. On new
' rows, IDAnalitica3 must be present, its length must pass a shared length task, and it must not
' already be stored. DescAnalitica3 must be present on both new and edited rows. The identifier
' rules run only for Added rows, so an edited row's key is not rechecked, while its description
' is.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class AnaliticaNivel3
    Inherits BusinessHelper

#Region "Constantes"
    ''' <summary>
    ''' The entity name is passed to the base constructor in New, so the duplicate lookup below
    ''' queries this entity through a fresh instance.
    ''' </summary>
    Private Const cnEntidad As String = "tbAnaliticaNivel3"
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New(AnaliticaNivel3.cnEntidad)
    End Sub
#End Region

#Region "Configuración de Procesos"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' Base tasks are registered first, so these four are added to the process after them.
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIdentificadorObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcionObligatoria)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarLongitudIdentificador)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub

#End Region

#Region "Valores por defecto"

#End Region

#Region "Validaciones"

    <Task()> Public Shared Sub ValidarIdentificadorObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are checked, because the key of an existing row is not validated again on
        ' edit.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDAnalitica3")) = 0 Then
            ApplicationService.GenerateError("El Identificador es obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarDescripcionObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Deleted and unchanged rows skip this check, and an edit that clears the description is
        ' caught as well as a new row without one.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            If Length(data("DescAnalitica3")) = 0 Then
                ApplicationService.GenerateError("La descripción es obligatoria.")
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarLongitudIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Only the length of the identifier is sent, as the Integer argument, so
            ' FinancieroGeneral.ValidarLongitudNivelesAnalitica judges it without seeing the
            ' value.
            ProcessServer.ExecuteTask(Of Integer)(AddressOf FinancieroGeneral.ValidarLongitudNivelesAnalitica, Length(data("IDAnalitica3")), services)
        End If
    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' A new instance is needed because the task is Shared. Any row returned for the same
            ' key means the identifier is already taken.
            Dim dtRepetidos As DataTable = New AnaliticaNivel3().SelOnPrimaryKey(data("IDAnalitica3"))
            If Not dtRepetidos Is Nothing AndAlso dtRepetidos.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Nivel introducido ya existe en el sistema.")
            End If
        End If
    End Sub

#End Region

#Region "Funciones personalizadas"

#End Region

End Class
