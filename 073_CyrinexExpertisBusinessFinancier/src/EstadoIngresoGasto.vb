' Validates rows of the tbMaestroEstadoIngresoGasto entity before they are saved. The constructor
' binds the helper to that table, and RegisterValidateTasks adds three row checks after the base
' checks. Each check looks at the row state first. The identifier and duplicate checks apply only
' to newly added rows, while the description check also covers modified rows.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class EstadoIngresoGasto
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Passed to the base constructor, so every instance, including the one created inside
    ''' ValidarRegistroExistente, queries this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbMaestroEstadoIngresoGasto"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        ' The base registration is kept, and the three checks below are appended to it.
        MyBase.RegisterValidateTasks(validateProcess)

        ' Comprobar que el identidicador no esta vacio.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIdentificadorObligatorio)

        ' Comprobar que la descripción no esta vacia.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcionObligatoria)

        ' Comprobar que el Estado no exista previamente
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub

    <Task()> Public Shared Sub ValidarIdentificadorObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows in Added state are checked, so Modified, Unchanged and Deleted rows pass
        ' regardless of the identifier value.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDEstadoIngresoGasto")) = 0 Then _
                ApplicationService.GenerateError("El Identificador es obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarDescripcionObligatoria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Required on insert and on update, while deleted rows are skipped.
        If data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified Then
            If Length(data("DescEstadoIngresoGasto")) = 0 Then _
                ApplicationService.GenerateError("La descripción es obligatoria.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' The task is Shared, so a fresh helper instance is built to query by the new row's
            ' key; any row returned means that key is already stored.
            Dim tbDatos As DataTable = New EstadoIngresoGasto().SelOnPrimaryKey(data("IDEstadoIngresoGasto"))

            ' Guards against no table being returned before rows are counted.
            If Not tbDatos Is Nothing AndAlso tbDatos.Rows.Count > 0 Then _
                ApplicationService.GenerateError("El Estado introducido ya existe.")
        End If
    End Sub

End Class
