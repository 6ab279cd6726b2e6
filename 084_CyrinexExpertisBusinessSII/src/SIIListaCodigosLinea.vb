' Validates the lines of a code list in tbSIIListaCodigosLinea, where each row pairs IDLista with
' IDCodigo and carries the DescCodigo text. The SIISettings module reads its configuration values
' from these same rows. One registered task checks the three fields and the composite key.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class SIIListaCodigosLinea
    Inherits BE.BusinessHelper
    Private Const cnEntidad As String = "tbSIIListaCodigosLinea"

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
        'Identificador de la Lista, Código, Descripción identificador de las Listas de códigos y Números de enumerados.
        If Length(data("IDLista")) = 0 Then
            ApplicationService.GenerateError("El identificador de la Lista es un dato obligatorio.")
        End If
        If Length(data("IDCodigo")) = 0 Then
            ApplicationService.GenerateError("El Código es un dato obligatorio.")
        End If
        If Length(data("DescCodigo")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If
        ' The primary key is the pair (IDLista, IDCodigo), so the same code may exist once in each
        ' of several lists, for example code "X" in two different lists. Only added rows are
        ' looked up, so editing an existing line does not collide with itself.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            dt = New SIIListaCodigosLinea().SelOnPrimaryKey(data("IDLista"), data("IDCodigo"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código ya existe en la base de datos para esa Lista.")
            End If
        End If
    End Sub

End Class
