' Validates rows of the code-list header table tbSIIListaCodigos. Its single registered task
' requires an identifier, a description and an ExpertisEnum value, and it rejects a new row whose
' IDLista already exists.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class SIIListaCodigos
    Inherits BE.BusinessHelper
    Private Const cnEntidad As String = "tbSIIListaCodigos"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        'DATOS OBLIGATORIOS
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        'comprobar que los datos obligatorios estan introducidos
        'Identificador de la Lista, Descripción identificador de las Listas de códigos y Números de enumerados.
        If Length(data("IDLista")) = 0 Then
            ApplicationService.GenerateError("El identificador de la Lista es un dato obligatorio.")
        End If
        If Length(data("DescLista")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If
        ' A null ExpertisEnum becomes -1 through Nz, so both null and an explicit -1 count as
        ' missing, while 0 is accepted.
        If Nz(data("ExpertisEnum"), -1) = -1 Then
            ApplicationService.GenerateError("Debe identificar la lista de Códigos.")
        End If

        ' Only added rows are checked for duplicates, because IDLista is the whole primary key and
        ' an edited row would otherwise match itself. A changed IDLista on an existing row is
        ' therefore not re-checked here.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            dt = New SIIListaCodigos().SelOnPrimaryKey(data("IDLista"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código ya existe en la base de datos para esa Lista.")
            End If
        End If
    End Sub

End Class
