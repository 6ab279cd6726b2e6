Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Public Class BdgSilicieListaCodigos
  Inherits BusinessHelper

#Region " Código generado por CodeSmith "

  Const cnEntidad As String = "tbBdgSilicieListaCodigos"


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
    bError = Length(data("DescLista")) = 0
    If bError Then ApplicationService.GenerateError("La descripción de la lista es un dato obligatorio.")
    ' Nz turns null into -1, so both null and -1 count as an unidentified list.
    bError = Nz(data("ExpertisEnum"), -1) = -1
    If bError Then ApplicationService.GenerateError("Debe identificar la lista de Códigos.")

  End Sub

  <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As Object, ByVal services As ServiceProvider)

    Dim bError As Boolean

    'Validamos que el valor Clave que se va a insertar no existe en la Tabla
    bError = (data.RowState = DataRowState.Added)
    If bError Then
      Dim objDatos As New BdgSilicieListaCodigos
      Dim dtBus As DataTable

      ' The key is IDLista alone, so a list identifier can exist only once.
      dtBus = objDatos.SelOnPrimaryKey(data("IDLista"))

      bError = (dtBus.Rows.Count > 0)
      If bError Then
        ApplicationService.GenerateError("El Código ya existe en la base de datos para esa Lista.")
      End If
    End If

  End Sub

  ''' <summary>
  ''' Función que nos retorna la clave de la lista de Silicie en nuestra BD
  ''' </summary>
  ''' <param name="tipoLista"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  <Task()> Public Shared Function GetIdLista(ByVal tipoLista As SilicieListaCodigos, ByVal services As ServiceProvider) As String
    Dim strClave As String = String.Empty
    Dim dt As DataTable

    ' Obtenemos el nombre del dato asociado
    dt = New BdgSilicieListaCodigos().Filter(New NumberFilterItem("ExpertisEnum", tipoLista), Nothing, Nothing)

    If dt.Rows.Count > 0 Then
      strClave = dt.Rows(0)("IDLista")
    Else
      ApplicationService.GenerateError("La lista solicitada no se encuentra en el sistema. Lista |", tipoLista)
    End If

    Return strClave
  End Function

#End Region

End Class
