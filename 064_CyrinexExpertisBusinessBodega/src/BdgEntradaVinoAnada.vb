' Business helper for tbBdgEntradaVinoAnada rows. It hands the table name to the BusinessHelper
' base and routes edits of the Porcentaje and Cantidad columns to ProcesoEntradaVino handlers. It
' also adds a validation task that requires an IDAnada found in BdgAnada. The _EVAN constants
' supply the column names both parts use.
Option Compare Text
Option Explicit On
Option Strict On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

Public Class BdgEntradaVinoAnada
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

  Private Const cnEntidad As String = "tbBdgEntradaVinoAnada"

  Public Sub New()
    MyBase.New(BdgEntradaVinoAnada.cnEntidad)
  End Sub

#Region "Business Rules"

  ''' <summary>
  ''' Each rule pairs an _EVAN column name with the ProcesoEntradaVino handler registered for
  ''' changes to that column.
  ''' </summary>
  Public Overrides Function GetBusinessRules() As Expertis.Engine.BE.BusinessRules
    Dim rules As New BusinessRules
    rules.Add(_EVAN.Porcentaje, AddressOf ProcesoEntradaVino.CambioPorcentaje)
    rules.Add(_EVAN.Cantidad, AddressOf ProcesoEntradaVino.CambioCantidad)
    Return rules
  End Function

#End Region

#Region " Validaciones "

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Appended after the base registrations, so ValidarAnada adds to the inherited validation
    ' tasks rather than replacing them.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarAnada)
  End Sub

  <Expertis.Engine.BE.BusinessProcesses.Task()> _
  Public Shared Sub ValidarAnada(ByVal data As DataRow, ByVal services As Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
    ' An IDAnada of zero length is reported at once. Only a non-empty id goes on to the
    ' primary-key lookup, and a Nothing or empty result is reported with the id passed alongside
    ' the message.
    If Length(data(_EVAN.IDAnada)) = 0 Then
      ApplicationService.GenerateError("Introduce la añada.")
    Else
      Dim dtAnadas As DataTable = New BdgAnada().SelOnPrimaryKey(data(_EVAN.IDAnada))
      If dtAnadas Is Nothing OrElse dtAnadas.Rows.Count = 0 Then
        ApplicationService.GenerateError("La añada | no existe.", data(_EVAN.IDAnada))
      End If
    End If
  End Sub

#End Region

End Class
<System.Serializable()> _
Public Class _EVAN
  ' Tabla: tbBdgEntradaVinoAnada
  Public Const NEntrada As String = "NEntrada"
  Public Const IDAnada As String = "IDAnada"
  Public Const Porcentaje As String = "Porcentaje"
  Public Const Cantidad As String = "Cantidad"
End Class
