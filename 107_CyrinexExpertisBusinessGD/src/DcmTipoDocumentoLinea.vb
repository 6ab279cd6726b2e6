' Business object for the tbDcmTipoDocumentoLinea table. Business rules on Entidad and Campo1 to
' Campo5 keep the fields as an ordered chain: a field may only be filled once the one before it
' has data, and changing a link clears the links after it. Validation requires IDTipoDocumento and
' Entidad, and saving an added row gives it an autonumeric ID if it has none. Option Compare Text
' makes the string comparison in CambioEntidad case-insensitive.
Option Compare Text
Option Explicit On


Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Classes


Public Class DcmTipoDocumentoLinea
  Inherits BusinessHelper

#Region "constructor"

  ''' <summary>
  ''' Table name handed to the base constructor.
  ''' </summary>
  Private Const cnEntidad As String = "tbDcmTipoDocumentoLinea"
  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

#End Region

  ''' <summary>
  ''' Maps each column name to the handler that runs when that column is changed.
  ''' </summary>
  Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
    Dim oBRules As New BusinessRules
    oBRules.Add("Entidad", AddressOf CambioEntidad)
    oBRules.Add("Campo1", AddressOf CambioCampo1)
    oBRules.Add("Campo2", AddressOf CambioCampo2)
    oBRules.Add("Campo3", AddressOf CambioCampo3)
    oBRules.Add("Campo4", AddressOf CambioCampo4)
    oBRules.Add("Campo5", AddressOf CambioCampo5)
    Return oBRules
  End Function

  <Task()> Public Shared Sub CambioEntidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    'Borramos los valores cuando antes habia uno distinto.
    If data.Current("Entidad") <> data.Value Then
      data.Current("Campo1") = DBNull.Value
      data.Current("Campo2") = DBNull.Value
      data.Current("Campo3") = DBNull.Value
      data.Current("Campo4") = DBNull.Value
      data.Current("Campo5") = DBNull.Value
    End If
  End Sub
  <Task()> Public Shared Sub CambioCampo1(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    'Comprobar que hay una entidad seleccionada
    If Length(data.Value) > 0 AndAlso Length(data.Current("Entidad")) = 0 Then
      ApplicationService.GenerateError("Primero debe de introducir la Entidad.")
      Exit Sub
    End If
    'Borramos los siguientes campos
    data.Current("Campo2") = DBNull.Value
    data.Current("Campo3") = DBNull.Value
    data.Current("Campo4") = DBNull.Value
    data.Current("Campo5") = DBNull.Value
  End Sub
  <Task()> Public Shared Sub CambioCampo2(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    'Comprobar que hay un campo anterior.
    If Length(data.Value) > 0 AndAlso Length(data.Current("Campo1")) = 0 Then
      ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
      Exit Sub
    End If
    'Borramos los siguientes campos
    data.Current("Campo3") = DBNull.Value
    data.Current("Campo4") = DBNull.Value
    data.Current("Campo5") = DBNull.Value
  End Sub
  <Task()> Public Shared Sub CambioCampo3(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    'Comprobar que hay un campo anterior.
    If Length(data.Value) > 0 AndAlso Length(data.Current("Campo2")) = 0 Then
      ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
      Exit Sub
    End If
    'Borramos los siguientes campos
    data.Current("Valor3") = DBNull.Value
    data.Current("Campo4") = DBNull.Value
    data.Current("Campo5") = DBNull.Value
  End Sub
  <Task()> Public Shared Sub CambioCampo4(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    'Comprobar que hay un campo anterior.
    If Length(data.Value) > 0 AndAlso Length(data.Current("Campo3")) = 0 Then
      ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
      Exit Sub
    End If
    'Borramos los siguientes campos
    data.Current("Valor4") = DBNull.Value
    data.Current("Campo5") = DBNull.Value
  End Sub
  <Task()> Public Shared Sub CambioCampo5(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

    'Comprobar que hay un campo anterior.
    If Length(data.Value) > 0 AndAlso Length(data.Current("Campo4")) = 0 Then
      ApplicationService.GenerateError("Para rellenar este campo, primero deben de tener datos los anteriores.")
      Exit Sub
    End If
  End Sub

#Region "Validate"

  '@DOC          Descripción de la clase.
  '@DOC          Entidad: DcmTipoDocumentoLinea.
  '<resumen.en>  Tasks on Validate Process</resumen.en>

  Protected Overrides Sub RegisterValidateTasks(ByVal Validateprocess As Process)
    MyBase.RegisterValidateTasks(Validateprocess)
    Validateprocess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
  End Sub

#Region "Funciones Privadas del Validate base"

  <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
    ' Both mandatory checks run in order, so when both fields are empty the document type error is
    ' raised first.
    If Length(data("IDTipoDocumento")) = 0 Then ApplicationService.GenerateError("El Tipo Documento es un dato obligatorio.")
    If Length(data("Entidad")) = 0 Then ApplicationService.GenerateError("La Entidad es un dato obligatorio.")
  End Sub

#End Region

#End Region

#Region "Update"

  '@DOC          Descripción de la clase.
  '@DOC          Entidad: DcmTipoDocumentoLinea.
  '<resumen.en>  Tasks before Update Process</resumen.en>

  Protected Overrides Sub RegisterUpdateTasks(ByVal Updateprocess As Process)
    MyBase.RegisterUpdateTasks(Updateprocess)
    ' The base update tasks are registered first, and AsignarAutoNumerico is added after them.
    Updateprocess.AddTask(Of DataRow)(AddressOf AsignarAutoNumerico)
  End Sub

#Region "Funciones Privadas del Updateprocess base"

  <Task()> Public Shared Sub AsignarAutoNumerico(ByVal data As DataRow, ByVal services As ServiceProvider)

    'En el caso de nuevos registros se le asigna un numero.
    If data.RowState = DataRowState.Added Then
      ' An ID already on the row is kept; only added rows without one get a value from
      ' AdminData.GetAutoNumeric.
      If Length(data("IDTipoDocumentoLinea")) = 0 Then
        data("IDTipoDocumentoLinea") = AdminData.GetAutoNumeric
      End If
    End If

  End Sub

#End Region

#End Region

End Class
