' Business entity for tbProcedimientoChequeo, which links a procedure to its check types.
' Validation requires both IDProcedimiento and IDChequeo and rejects a new row whose pair is
' already stored. The update task assigns an auto-numeric IDProcChequeo to rows without one.
' CopiarTiposDeChequeo adds every Chequeo a procedure does not yet have, keeping each pair unique.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#End Region

Public Class ProcedimientoChequeo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbProcedimientoChequeo"

#Region " Constructores "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Validaciones "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosDuplicados)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDProcedimiento")) = 0 Then _
            ApplicationService.GenerateError("El Procedimiento es un dato obligatorio.")
        If Length(data("IDChequeo")) = 0 Then _
            ApplicationService.GenerateError("El Chequeo es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' Only new rows are checked. A filter on both IDProcedimiento and IDChequeo, compared as
    ''' strings, finds any stored link with the same pair, so a check may appear under different
    ''' procedures but only once per procedure.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosDuplicados(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim oFilter As New Filter
            oFilter.Add("IDProcedimiento", FilterOperator.Equal, data("IDProcedimiento"), FilterType.String)
            oFilter.Add("IDChequeo", FilterOperator.Equal, data("IDChequeo"), FilterType.String)
            Dim dtProc As DataTable = New ProcedimientoChequeo().Filter(oFilter)
            If Not dtProc Is Nothing AndAlso dtProc.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Código de Chequeo introducido ya existe.")
            End If
        End If
    End Sub

#End Region

#Region " Update "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            ' An existing IDProcChequeo is kept, so only rows saved without a key receive one.
            If Length(data("IDProcChequeo")) = 0 Then data("IDProcChequeo") = AdminData.GetAutoNumeric()
        End If
    End Sub

#End Region

#Region " Copiar "

    ''' <summary>
    ''' Returns True once the Chequeo table has rows and the save has run, even if no row was
    ''' missing. Returns False for an empty procedure ID or when no Chequeo exists. For example,
    ''' with checks A, B and C and the procedure already linked to B, rows for A and C are added,
    ''' each with a fresh IDProcChequeo.
    ''' </summary>
    <Task()> Public Shared Function CopiarTiposDeChequeo(ByVal StrIDProc As String, ByVal services As ServiceProvider) As Boolean
        Dim bProcesado As Boolean = False
        If Length(StrIDProc) > 0 Then
            ' Leemos todos los tipos de chequeo que hay.
            Dim oChequeo As New Chequeo
            Dim dtChequeo As DataTable = oChequeo.Filter()
            If Not dtChequeo Is Nothing AndAlso dtChequeo.Rows.Count > 0 Then
                ' Leemos los chequeos actuales del procedimiento.
                Dim dtProCheq As DataTable = New ProcedimientoChequeo().Filter(New FilterItem("IDProcedimiento", FilterOperator.Equal, StrIDProc, FilterType.String))

                Dim DrSelect() As DataRow
                Dim DrSource As DataRow
                Dim DrDestino As DataRow
                For Each DrSource In dtChequeo.Select
                    ' Looks for the current check among the procedure's links already loaded,
                    ' including rows added earlier in this loop.
                    DrSelect = dtProCheq.Select("IDChequeo='" & DrSource("IDChequeo") & "'")
                    If Not DrSelect Is Nothing AndAlso DrSelect.Length = 0 Then
                        DrDestino = dtProCheq.NewRow
                        DrDestino("IDProcChequeo") = AdminData.GetAutoNumeric
                        DrDestino("IDProcedimiento") = StrIDProc
                        DrDestino("IDChequeo") = DrSource("IDChequeo")
                        dtProCheq.Rows.Add(DrDestino)
                    End If
                Next

                UpdateTable(dtProCheq)
                bProcesado = True
            End If
        End If
        Return bProcesado
    End Function

#End Region

End Class
