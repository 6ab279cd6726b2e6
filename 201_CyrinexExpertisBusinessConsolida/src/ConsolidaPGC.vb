' Maintains the chart of accounts used for consolidation (entity tbConsolidaPGC). It adds a column
' rule for Grupo and validation tasks that require the account code and its description. It also
' rejects inserting an account code that already exists.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.[Global]

Public Class ConsolidaPGC
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Miembros"

    Private Const cnEntidad As String = "tbConsolidaPGC"

#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Reglas"

    ''' <summary>
    ''' Only changes to Grupo trigger custom logic; other columns keep the default behavior.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Expertis.Engine.BE.BusinessRules

        Dim rules As New Expertis.Engine.BE.BusinessRules

        rules.Add("Grupo", AddressOf CambioGrupo)

        Return rules

    End Function

    ' GR001 --> Metodo para definir el comportamiento de la columna automática implementado. 
    <Task()> Public Shared Sub CambioGrupo(ByVal data As Expertis.Engine.BE.BusinessRuleData, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)

        ' Almacenamos el valor de la propiedad 'Grupo'
        data.Current(data.ColumnName) = data.Value

        ' Nz treats a null Grupo as False. Setting Grupo ticks Eliminacion, but clearing Grupo
        ' leaves Eliminacion as it was.
        If Nz(data.Current("Grupo"), False) Then
            ' GR001: si pinchamos en la casilla "Cuenta Grupo" se asignará el check a la 
            ' columna "Eliminación".
            data.Current("Eliminacion") = True
        End If

    End Sub

#End Region

#Region "Sobreescritura"

    ''' <summary>
    ''' The base tasks run first, then code, description and duplicate checks in that order.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)

        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCContableObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescCContableObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)

    End Sub

#End Region

#Region "Validaciones"

    <Task()> Public Shared Sub ValidarCContableObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDPGC")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Cuenta Contable.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarDescCContableObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("DescPGC")) = 0 Then
            ApplicationService.GenerateError("Debe indicar la Descripción de la Cuenta Contable.")
        End If

    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added Then

            ' IDPGC is the primary key, so for new rows any existing row with that key means a
            ' duplicate.
            Dim dtCtas As DataTable = New ConsolidaPGC().SelOnPrimaryKey(data("IDPGC"))
            If dtCtas.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Cuenta Contable ya existe.")
            End If

        End If

    End Sub

#End Region

End Class
