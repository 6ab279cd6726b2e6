' Business object for a customer's buyer records (tbObraPromoClienteComprador). On delete it
' refuses a buyer that is still marked in a local's purchase. On update it fills a missing
' IDComprador with a new autonumber. NewClienteComprador builds one buyer row from the cached
' customer data and saves it, giving it a contract order placed after the customer's existing
' buyers through GetOrdenContrato.
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL

Public Class ObraPromoClienteComprador
 Inherits BusinessHelper


#Region "Campos de la entidad"

 Private Const cnEntidad As String = "tbObraPromoClienteComprador"

#End Region


#Region "Constructor"

 Public Sub New()
  MyBase.New(cnEntidad)
 End Sub

#End Region

  
#Region "Registrar tareas"

 Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
  MyBase.RegisterDeleteTasks(deleteProcess)
  deleteProcess.AddTask(Of DataRow)(AddressOf ValidarMarca)
 End Sub

 Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
  MyBase.RegisterUpdateTasks(updateProcess)
  updateProcess.AddTask(Of DataRow)(AddressOf AsignarAutonumerico)
 End Sub

#End Region

#Region "Tareas"

 ''' <summary>
 ''' Searches the local–buyer link table for rows of this buyer with Marca set. Any match stops the
 ''' delete, so a buyer tied to a marked purchase cannot be removed.
 ''' </summary>
 <Task()> Public Shared Sub ValidarMarca(ByVal data As DataRow, ByVal services As ServiceProvider)
  Dim dt As DataTable
  Dim oFil As New Filter
  oFil.Add(New NumberFilterItem("IDComprador", data("IDComprador")))
  oFil.Add(New BooleanFilterItem("Marca", True))
  dt = New ObraPromoLocalClienteComprador().Filter(oFil)
  If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
   ApplicationService.GenerateError("No se puede borrar este comprador. Forma parte de la compra de un Local.")
  End If
 End Sub

 <Task()> Friend Shared Sub AsignarAutonumerico(ByVal data As DataRow, ByVal services As ServiceProvider)
  ' Runs for both added and modified rows. A modified row whose IDComprador was cleared therefore
  ' also gets a new number instead of being saved without one.
  If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then _
   If Length(data("IDComprador")) = 0 Then data("IDComprador") = AdminData.GetAutoNumeric()
 End Sub

 <Task()> Public Shared Sub NewClienteComprador(ByVal IDCliente As String, ByVal services As ServiceProvider)
  ' An empty or Nothing IDCliente gives length 0, and the call then does nothing.
  If Len(IDCliente) > 0 Then
   ' Obtenemos los datos del Cliente
   Dim infCliente As ClienteInfo
   Dim cache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))()
   infCliente = cache.GetEntity(IDCliente)
   ' Obtenemos el Cursor con registro vacio listo para rellenar
   Dim dtVacio As DataTable
   Dim obj As New ObraPromoClienteComprador
   ' AddNewForm returns a table whose first row is the blank record filled in below from the
   ' customer data.
   dtVacio = obj.AddNewForm()

   dtVacio.Rows(0)("IDComprador") = AdminData.GetAutoNumeric()
   dtVacio.Rows(0)("IDCliente") = IDCliente
   dtVacio.Rows(0)("DescComprador") = infCliente.DescCliente
   dtVacio.Rows(0)("DniContacto") = infCliente.CifCliente
   dtVacio.Rows(0)("Direccion") = infCliente.Direccion
   dtVacio.Rows(0)("CodPostal") = infCliente.CodPostal
   dtVacio.Rows(0)("Poblacion") = infCliente.Poblacion
   dtVacio.Rows(0)("Provincia") = infCliente.Provincia
   dtVacio.Rows(0)("IDPais") = infCliente.Pais
   dtVacio.Rows(0)("Telefono") = infCliente.Telefono
   dtVacio.Rows(0)("Fax") = infCliente.Fax
   dtVacio.Rows(0)("Email") = infCliente.Email
   ' This is computed before UpdateTable saves the new row, so the count covers only earlier
   ' buyers. A customer with two stored buyers gets 3 here.
   dtVacio.Rows(0)("OrdenContrato") = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf GetOrdenContrato, IDCliente, services)

   UpdateTable(dtVacio)
  End If
 End Sub

 ''' <summary>
 ''' Both branches give the stored row count plus one. Zero rows gives 1, and 4 rows gives 5.
 ''' </summary>
 <Task()> Private Shared Function GetOrdenContrato(ByVal IDCliente As String, ByVal services As ServiceProvider) As Integer
  Dim dt As DataTable = New ObraPromoClienteComprador().Filter(New StringFilterItem("IDCliente", IDCliente))
  If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
   Return dt.Rows.Count + 1
  Else
   Return 1
  End If
 End Function

#End Region

End Class
