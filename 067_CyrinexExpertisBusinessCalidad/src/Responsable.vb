' Business entity for the responsible-person master table tbMaestroResponsable. On validation it
' checks that a row has both a code and a description. For newly added rows it also rejects a code
' that already exists, by reading the table on its primary key. Both checks run in order after the
' base validation tasks.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.ContextInfo

Public Class Responsable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Definición de clase "
    Private Const cnEntidad As String = "tbMaestroResponsable"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region ' Definición de clase

#Region " Validaciones al aceptar cambios "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        ' Runs after the required-field check, so an empty code is reported as missing rather than
        ' looked up.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDResponsable")) = 0 Then ApplicationService.GenerateError("El Responsable es un dato obligatorio.")
        If Length(data("DescResponsable")) = 0 Then ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
    End Sub

#End Region ' Validaciones al aceptar cambios

#Region " Validaciones clave primaria "

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only added rows are checked, so editing an existing record does not fail on its own key.
        If data.RowState = DataRowState.Added Then
            Dim AccesoDatos As New Calidad.Responsable
            Dim dtData As DataTable = AccesoDatos.SelOnPrimaryKey(data("IDResponsable"))
            ' Any row found for that key means the code is taken and the save stops with an error.
            If Not dtData Is Nothing AndAlso dtData.Rows.Count > 0 Then ApplicationService.GenerateError("El Código introducido ya existe.")
        End If
    End Sub

#End Region ' Validaciones clave primaria
End Class
