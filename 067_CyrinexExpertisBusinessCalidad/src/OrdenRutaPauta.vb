' Holds the quality guidelines of an order route in tbOrdenRutaPauta. On update, added or modified
' rows without an IDLineaPautaOF get an auto-numeric one. ControlDeProceso fills an order route's
' process-type guidelines only when the route has none yet. It copies them from the PautaCalidad
' templates of the route operation, together with each template's variable values into
' OrdenRutaPautaVar, and saves the guideline rows before their variables so the child rows can
' refer to the new keys.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DataDesign
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class OrdenRutaPauta
    Inherits BE.BusinessHelper

    Private Const cnEntidad As String = "tbOrdenRutaPauta"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks( _
        ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' This task runs for every row passed through this helper's update, including the rows
        ' inserted by ControlDeProceso.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

#Region " Las rutinas insertadas manualmente pueden modificarse o eliminarse "

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only added and modified rows are considered, and an existing key is never replaced.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDLineaPautaOF")) = 0 Then
                data("IDLineaPautaOF") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    ''' <summary>
    ''' The result depends on the path taken. It is Nothing when IntIDOrdenRuta is zero or negative,
    ''' or when process guidelines already exist. It is the copied guideline table when templates
    ''' were found. Otherwise it is the one-row count table with Total 0.
    ''' </summary>
    <Task()> Public Shared Function ControlDeProceso(ByVal IntIDOrdenRuta As Integer, ByVal services As ServiceProvider) As DataTable
        If (IntIDOrdenRuta > 0) Then
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDOrdenRuta", IntIDOrdenRuta))
            f.Add(New NumberFilterItem("TipoPauta", enumTipoPautaCalidad.Proceso))
            ' The view is asked only for a count, aliased Total, of the route's process-guideline
            ' lines.
            Dim dt As DataTable = New DataEngine().Filter("vCTLCIControlPautaProceso", f, "Count(IDLineaPautaOF) As Total")
            ' Copying happens only when Total is 0, so a second call for the same route finds the
            ' rows the first call saved and returns without adding duplicates.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Rows(0)("Total") = 0 Then
                Dim ObjOrdenRutaPauta As New OrdenRutaPauta
                Dim dtOrdenRuta As DataTable = New OrdenRuta().SelOnPrimaryKey(IntIDOrdenRuta)
                If Not dtOrdenRuta Is Nothing AndAlso dtOrdenRuta.Rows.Count > 0 Then
                    Dim objPautaCalidadVariable As New PautaCalidadVariable
                    Dim objOrdenRutaPautaVar As New OrdenRutaPautaVar
                    Dim objPautaCalidad As New PautaCalidad
                    Dim fPautasOp As New Filter
                    ' The templates are chosen by the route operation stored on the order route
                    ' and limited to process type.
                    fPautasOp.Add("IDRutaOp", FilterOperator.Equal, dtOrdenRuta.Rows(0)("IDRutaOp"))
                    fPautasOp.Add("TipoPauta", FilterOperator.Equal, enumTipoPautaCalidad.Proceso)
                    Dim dtPauta As DataTable = objPautaCalidad.Filter(fPautasOp)
                    If Not dtPauta Is Nothing AndAlso dtPauta.Rows.Count > 0 Then
                        ' dt now switches from the count result to an empty guideline table that
                        ' receives the copies.
                        dt = ObjOrdenRutaPauta.AddNew
                        Dim dtOrdenRutaPautaVar As DataTable = objOrdenRutaPautaVar.AddNew
                        If Not dt Is Nothing Then
                            Dim drPauta As DataRow
                            For Each drPauta In dtPauta.Select()
                                Dim drPautaDest As DataRow
                                With dt
                                    drPautaDest = .NewRow
                                    ' Each copied line gets its own auto-numeric key, and
                                    ' drPautaDest keeps it for the variable rows below.
                                    drPautaDest("IDLineaPautaOF") = AdminData.GetAutoNumeric
                                    drPautaDest("IDOrdenRuta") = IntIDOrdenRuta
                                    drPautaDest("TipoPauta") = enumTipoPautaCalidad.Proceso
                                    drPautaDest("IDCaracteristica") = drPauta("IDCaracteristica")
                                    drPautaDest("Especificacion") = drPauta("Especificacion")
                                    drPautaDest("Tolerancia1") = drPauta("Tolerancia1")
                                    drPautaDest("Tolerancia2") = drPauta("Tolerancia2")
                                    drPautaDest("IDMedioControl") = drPauta("IDMedioControl")
                                    drPautaDest("IDMuestra1") = drPauta("IDMuestra1")
                                    drPautaDest("Texto") = drPauta("Texto")
                                    drPautaDest("IDMuestra2") = drPauta("IDMuestra2")
                                    drPautaDest("Frecuencia1") = drPauta("Frecuencia1")
                                    drPautaDest("Frecuencia2") = drPauta("Frecuencia2")
                                    .Rows.Add(drPautaDest)
                                End With
                                ' The variables are read per template line by its IDPauta, so a
                                ' template without variables adds only its guideline row.
                                Dim dtPautaVar As DataTable = objPautaCalidadVariable.Filter(New NumberFilterItem("IDPauta", drPauta("IDPauta")))
                                If Not dtPautaVar Is Nothing AndAlso dtPautaVar.Rows.Count > 0 Then
                                    For Each drPautaVar As DataRow In dtPautaVar.Rows
                                        Dim drPautaVarDest As DataRow
                                        With dtOrdenRutaPautaVar
                                            drPautaVarDest = .NewRow
                                            drPautaVarDest("IDLineaPautaOFVar") = AdminData.GetAutoNumeric
                                            ' Each variable row points at the new guideline key
                                            ' and repeats its IDCaracteristica, rather than using
                                            ' the template's identifiers.
                                            drPautaVarDest("IDLineaPautaOF") = drPautaDest("IDLineaPautaOF")
                                            drPautaVarDest("IDVariable") = drPautaVar("IDVariable")
                                            drPautaVarDest("IDCaracteristica") = drPautaDest("IDCaracteristica")
                                            drPautaVarDest("Valor") = drPautaVar("Valor")
                                            .Rows.Add(drPautaVarDest)
                                        End With
                                    Next
                                End If
                            Next
                            ' The guideline rows are saved before the variable rows that reference
                            ' their keys.
                            UpdateTable(dt)
                            UpdateTable(dtOrdenRutaPautaVar)
                        End If
                    End If
                End If
                ' This returns dt on every path that passed the Total check, whether or not any
                ' templates were copied.
                Return dt
            End If
        End If
    End Function

#End Region

End Class
