' Validation for links between a characteristic and a variable in tbCaracteristicaVariable, whose
' primary key is the pair IDCaracteristica and IDVariable. After the base tasks it requires both
' parts of the key and rejects a new row whose pair already exists; modified rows are not
' rechecked.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class CaracteristicaVariable
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbCaracteristicaVariable"

#Region "  Constructor  "

    Public Sub New()

        MyBase.New(cnEntidad)

    End Sub

#End Region

#Region "  Registro de Tareas  "

#Region "  Validacion  "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)

    End Sub

#End Region

#End Region

#Region "  Tareas  "

#Region "  Validacion  "

    ''' <summary>
    ''' Both parts of the composite key must be present before the duplicate lookup can use them.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDCaracteristica")) = 0 Then
            ApplicationService.GenerateError("La Característica es un dato obligatorio.")
        End If
        If Length(data("IDVariable")) = 0 Then
            ApplicationService.GenerateError("La Variable es un dato obligatorio.")
        End If

    End Sub

    ''' <summary>
    ''' The lookup passes the key as IDCaracteristica then IDVariable, while the message arguments
    ''' go variable first to match the order of the '|' markers. Example: variable V1 already linked
    ''' to characteristic C1 gives an error naming V1, then C1.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New CaracteristicaVariable().SelOnPrimaryKey(data("IDCaracteristica"), data("IDVariable"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Variable - | - ya existe para la Característica - | -.", _
                                                    data("IDVariable"), data("IDCaracteristica"))
            End If
        End If

    End Sub

#End Region

#End Region

End Class
