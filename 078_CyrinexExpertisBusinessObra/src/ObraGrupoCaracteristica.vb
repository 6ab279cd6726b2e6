Option Compare Text

Public Class ObraGrupoCaracteristica
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbObraGrupoCaracteristica"  'Nombre de la Tabla
    ''' <summary>
    ''' Constructor de la Clase
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New(cnEntidad) 'Establece la tabla con la que se trabaja en la clase
    End Sub

#Region "Reglas de validación"

    ''' <summary>
    ''' Para las claves duplicadas con modo Add
    ''' </summary>
    ''' <param name="validateProcess"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ComprobarClaveDuplicada)
    End Sub

    ''' <summary>
    ''' Comprueba si ya existe el IDGrupo
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub ComprobarClaveDuplicada(ByVal data As DataRow, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' Only added rows are checked, so editing an existing group never re-runs this lookup.
        If data.RowState = DataRowState.Added Then
            Dim gastt As New ObraGrupoCaracteristica
            ' The lookup is by primary key IDGrupo. Any row returned means the group is already
            ' stored and the new one is rejected.
            Dim dtGrupo As DataTable = gastt.SelOnPrimaryKey(data("IDGrupo"))
            If Not IsNothing(dtGrupo) AndAlso dtGrupo.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Grupo introducido ya existe.")
            End If
        End If
    End Sub
#End Region
End Class
