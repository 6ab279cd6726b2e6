' Business object for the link between a local and a customer's buyers
' (tbObraPromoLocalClienteComprador). Deleting a link marked with Marca is refused.
' ActualizarCompradores reads every buyer of a customer from ObraPromoClienteComprador and adds a
' link to the given local for each buyer not yet linked. New links are numbered with a running
' contract order kept in the passed data object, and all of them are saved in one update.
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class ObraPromoLocalClienteComprador
 Inherits BusinessHelper


#Region " Campos de la entidad "

 Private Const cnEntidad As String = "tbObraPromoLocalClienteComprador"

#End Region


#Region " Constructor "

 Public Sub New()
  MyBase.New(cnEntidad)
 End Sub

#End Region


#Region "Registrar tareas"

 Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
  MyBase.RegisterDeleteTasks(deleteProcess)
  deleteProcess.AddTask(Of DataRow)(AddressOf ValidarMarca)
 End Sub

#End Region


#Region "Tareas"

 <Task()> Public Shared Sub ValidarMarca(ByVal data As DataRow, ByVal services As ServiceProvider)
  If CBool(data("Marca")) Then ApplicationService.GenerateError("No se puede borrar este comprador. Forma parte de la compra de un Local.")
 End Sub

 <Serializable()> _
 Public Class dataActualizacionCompradores
  Public IDCliente As String
  Public IDLocal As Integer
  Public OrdenContrato As Integer
  Public Sub New(ByVal IDCliente As String, ByVal IDLocal As Integer, ByVal OrdenContrato As Integer)
   Me.IDCliente = IDCliente
   Me.IDLocal = IDLocal
   Me.OrdenContrato = OrdenContrato
  End Sub
 End Class

 <Task()> Public Shared Function ActualizarCompradores(ByVal data As dataActualizacionCompradores, ByVal services As ServiceProvider) As Integer

  ' Requires a customer code and a positive local. Otherwise nothing is read or written.
  If (Length(data.IDCliente) > 0 AndAlso data.IDLocal > 0) Then

   Dim dt As DataTable = New ObraPromoClienteComprador().Filter(New StringFilterItem("IDCliente", data.IDCliente))
   If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

    Dim oCompLocal As New ObraPromoLocalClienteComprador
    Dim dtLocalCompradores As DataTable = oCompLocal.AddNew()

    ' The counter is raised once before the loop and again after each new link, so the incoming
    ' value is treated as the last order used. Starting at 3 with two unlinked buyers, they get 4
    ' and 5, and OrdenContrato is left at 6 for the caller to see.
    data.OrdenContrato += 1
    For Each drClienteComprador As DataRow In dt.Select()

     Dim oFil As New Filter
     oFil.Add(New NumberFilterItem("IDComprador", drClienteComprador("IDComprador")))
     oFil.Add(New NumberFilterItem("IDLocal", data.IDLocal))
     Dim dtBusqueda As DataTable = oCompLocal.Filter(oFil)

     ' A buyer that already has a row for this local is skipped and does not use up an order
     ' number.
     If dtBusqueda Is Nothing OrElse dtBusqueda.Rows.Count = 0 Then
      Dim CompLocal As DataRow = dtLocalCompradores.NewRow()
      CompLocal("IDLocalClienteComprador") = AdminData.GetAutoNumeric
      CompLocal("IDLocal") = data.IDLocal
      CompLocal("IDComprador") = drClienteComprador("IDComprador")
      CompLocal("OrdenContrato") = data.OrdenContrato
      dtLocalCompradores.Rows.Add(CompLocal)
      data.OrdenContrato += 1
     End If
    Next
    ' New links collect in one table and are saved together. If every buyer was already linked,
    ' Update is not called.
    If dtLocalCompradores.Rows.Count > 0 Then oCompLocal.Update(dtLocalCompradores)
   End If
  End If
 End Function

#End Region
End Class
