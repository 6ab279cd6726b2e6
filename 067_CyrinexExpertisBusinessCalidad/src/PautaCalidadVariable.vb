' Business entity for tbPautaCalidadVariable, the variables attached to a quality pauta.
' Validation requires IDPauta and IDVariable, and the update task assigns an auto-numeric
' IDPautaCaracteristica to rows that lack one. RegistrosPorDefecto builds a pauta's variable rows
' from the characteristic recorded on its PautaCalidad record and saves them in one UpdateTable
' call.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#End Region

Public Class PautaCalidadVariable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPautaCalidadVariable"

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Validate "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPauta")) = 0 Then _
            ApplicationService.GenerateError("La Pauta es un dato obligatorio.")

        If Length(data("IDVariable")) = 0 Then ApplicationService.GenerateError("El código de la Variable es obligatorio")

    End Sub

#End Region

#Region " Update "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDPautaCaracteristica")) = 0 Then data("IDPautaCaracteristica") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

#Region " Métodos públicos "
    ''' <summary>
    ''' Returns the saved table of new rows, or Nothing when the pauta is not found, has no
    ''' IDCaracteristica, or its characteristic has no variables. For example, pauta 7 whose
    ''' characteristic lists three variables yields three rows with IDPauta 7, one per variable,
    ''' each with a fresh IDPautaCaracteristica. Rows already stored for the pauta are not looked
    ''' up, so every call adds a full set.
    ''' </summary>
    <Task()> Public Shared Function RegistrosPorDefecto(ByVal IntIDPauta As Integer, ByVal services As ServiceProvider) As DataTable
        ' Leemos el registro de Pauta de Calidad
        Dim MPauta As New PautaCalidad
        Dim DtPauta As DataTable = MPauta.SelOnPrimaryKey(IntIDPauta)
        If Not DtPauta Is Nothing AndAlso DtPauta.Rows.Count > 0 Then
            If Length(DtPauta.Rows(0)("IDCaracteristica")) > 0 Then
                ' Leemos la Variables existentes en la Característica 
                Dim oCFiltro As New Filter
                oCFiltro.Add(New StringFilterItem("IDCaracteristica", FilterOperator.Equal, DtPauta.Rows(0)("IDCaracteristica")))
                ' Reads the characteristic's variables from the vFrmCaracteristicaVariable view,
                ' filtered on the pauta's IDCaracteristica.
                Dim DtVariables As DataTable = New DataEngine().Filter("vFrmCaracteristicaVariable", oCFiltro, "IDVariable", Nothing, False, False)
                If Not DtVariables Is Nothing AndAlso DtVariables.Rows.Count > 0 Then
                    ' AddNew on a new entity instance supplies a table shaped like
                    ' tbPautaCalidadVariable to collect the generated rows.
                    Dim controlEntrega As DataTable = New PautaCalidadVariable().AddNew

                    If Not controlEntrega Is Nothing Then
                        Dim DrVar As DataRow
                        Dim drpautavar As DataRow
                        For Each DrVar In DtVariables.Select
                            drpautavar = controlEntrega.NewRow
                            ' The key is drawn here for every generated row, so each row is
                            ' complete before it is saved.
                            drpautavar("IDPautaCaracteristica") = AdminData.GetAutoNumeric
                            drpautavar("IDPauta") = IntIDPauta
                            drpautavar("IDVariable") = DrVar("IDVariable")
                            controlEntrega.Rows.Add(drpautavar)

                        Next
                    End If
                    UpdateTable(controlEntrega)
                    Return controlEntrega
                End If
            End If
        End If
    End Function

#End Region

End Class
