' Update process for a DocumentoObraPromo whose tasks run in the order registered. Values are
' first assigned to the document, then the document is saved, then it is marked as updated, so the
' save sees the assigned values.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL

Public Class PrcActualizarObraPromo
 Inherits Process(Of DocumentoObraPromo)


#Region " Registrar Tareas "

 Public Overrides Sub RegisterTasks()
  MyBase.AddTask(Of DocumentoObraPromo)(AddressOf ProcesoObraPromo.AsignarValores)
  MyBase.AddTask(Of DocumentoObraPromo)(AddressOf Comunes.UpdateDocument)
  MyBase.AddTask(Of DocumentoObraPromo)(AddressOf Comunes.MarcarComoActualizado)
 End Sub

#End Region


End Class
