' Validation rules for the code-line rows of a Silicie list. The two checks are registered in
' order: first the required fields (list id, code, description) are checked, then, for new rows
' only, the list-and-code pair is looked up to find an existing row. Each failed check raises an
' error through ApplicationService.GenerateError.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Public Class BdgSilicieListaCodigosLinea
  Inherits BusinessHelper

#Region " Código generado por CodeSmith "

  Const cnEntidad As String = "tbBdgSilicieListaCodigosLinea"


Public Sub New()
	MyBase.New(cnEntidad)
End Sub

#End Region


#Region " Métodos Generador "

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Comprobamos que los datos son obligatorios
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    'Validamos que el valor Clave que se va a insertar no existe en la Tabla.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
  End Sub

  <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

    Dim bError As Boolean

    bError = Length(data("IDLista")) = 0
    If bError Then ApplicationService.GenerateError("El identificador de la Lista es un dato obligatorio.")
    bError = Length(data("IDCodigo")) = 0
    If bError Then ApplicationService.GenerateError("El Código es un dato obligatorio.")
    bError = Length(data("DescCodigo")) = 0
    If bError Then ApplicationService.GenerateError("La descripción es un dato obligatorio.")

  End Sub

  ''' <summary>
  ''' The parameter is typed Object, so RowState and the indexers are reached through late binding
  ''' even though the task is registered for DataRow.
  ''' </summary>
  <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As Object, ByVal services As ServiceProvider)

    Dim bError As Boolean

    'Validamos que el valor Clave que se va a insertar no existe en la Tabla
    bError = (data.RowState = DataRowState.Added)
    ' Only rows in the Added state are looked up; rows being edited skip the duplicate check.
    If bError Then
      Dim objDatos As New BdgSilicieListaCodigosLinea
      Dim dtBus As DataTable

      ' The key is the pair of list id and code, so the same code may appear under a different
      ' list without raising this error.
      dtBus = objDatos.SelOnPrimaryKey(data("IDLista"), data("IDCodigo"))

      bError = (dtBus.Rows.Count > 0)
      If bError Then
        ApplicationService.GenerateError("El Código ya existe en la base de datos para esa Lista.")
      End If
    End If

  End Sub

#End Region

End Class
