' Option Compare Text makes any string comparison in this class case-insensitive. The class keeps
' valuation rows in tbAlbaranCompraValoracion, each tied to a line (IDLineaAlbaran) and a
' criterion (IDCriterio), and keeps their demerit consistent with related records. On save,
' validation demands both keys. The update tasks then give the row an autonumeric key, fill a
' missing demerit from the CALDEM parameter and, when the demerit has changed, push it onto
' RecepcionLinea and IncidenciaProveedor rows. While a row is edited, column rules recompute
' IDDemerito and Correcto from the criterion, and ActualizaDemeritos sets one demerit on a batch
' of valuations.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class AlbaranCompraValoracion
    Inherits BusinessHelper

#Region " Miembros "
    ''' <summary>
    ''' Passed to the base constructor, so each new AlbaranCompraValoracion(), including those
    ''' created inside the rules below for Filter, works on this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbAlbaranCompraValoracion"
#End Region

#Region " Constructores "
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region " Reglas de Negocio "
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf AlbaranCompraValoracion.ValidarDatosObligatorios)
    End Sub

    ''' <summary>
    ''' The line check runs before the criterion check, so a row missing both reports IDLineaAlbaran
    ''' first.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDLineaAlbaran")) = 0 Then ApplicationService.GenerateError("El IDLineaAlbaran es un dato obligatorio.")
        If Length(data("IDCriterio")) = 0 Then ApplicationService.GenerateError("IDCriterio es un dato obligatorio.")
    End Sub


    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Order matters: the key is set first, and the CALDEM default is filled before
        ' ActualizarDemeritos compares against the original value, so a demerit defaulted on a
        ' modified row can count as a change and be propagated.
        updateProcess.AddTask(Of DataRow)(AddressOf AlbaranCompraValoracion.AsignarValoresVacios)
        updateProcess.AddTask(Of DataRow)(AddressOf AlbaranCompraValoracion.AsignarDemeritos)
        updateProcess.AddTask(Of DataRow)(AddressOf AlbaranCompraValoracion.ActualizarDemeritos)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs for Added and Modified rows only, and the key is generated only when empty, so an
        ' existing IDValoracion is kept.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDValoracion")) = 0 Then
                data("IDValoracion") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub


    <Task()> Public Shared Sub AsignarDemeritos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only modified rows receive the default; newly added rows keep an empty IDDemerito here.
        ' If the CALDEM parameter row is missing, the demerit simply stays empty.
        If data.RowState = DataRowState.Modified Then
            If Length(data("IDDemerito")) = 0 Then
                Dim oParam As New Parametro
                Dim dtParam As DataTable = oParam.SelOnPrimaryKey("CALDEM")
                If Not dtParam Is Nothing AndAlso dtParam.Rows.Count > 0 Then
                    data("IDDemerito") = dtParam.Rows(0)("Valor")
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ActualizarDemeritos(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Restricting to Modified rows also guarantees that the row has an Original version to
        ' read on the next line.
        If data.RowState = DataRowState.Modified Then
            ' Nz turns an empty original into Nothing so the comparison still runs; an unchanged
            ' demerit skips all the propagation below.
            If Nz(data("IDDemerito", DataRowVersion.Original), Nothing) <> data("IDDemerito") Then
                Dim oCriterio As New CriterioValoracion
                Dim dtCriterio As DataTable = oCriterio.SelOnPrimaryKey(data("IDCriterio"))
                If Not dtCriterio Is Nothing AndAlso dtCriterio.Rows.Count > 0 Then
                    ' Only two criterion types propagate. LOCALIZACON_RECEPCION writes the demerit
                    ' onto the receipt lines and into the incidence's IDDemerito, while
                    ' NUM_UNIDADES_DAADAS writes it only into the incidence's
                    ' IDDemeritoReactividad. Any other type, or an unknown criterion, leaves
                    ' related records untouched.
                    If dtCriterio.Rows(0)("TipoCriterio") = enumCriteriosCalidad.LOCALIZACON_RECEPCION OrElse dtCriterio.Rows(0)("TipoCriterio") = enumCriteriosCalidad.NUM_UNIDADES_DAADAS Then
                        Dim oLinea As New RecepcionLinea
                        ' Every RecepcionLinea row with the same IDLineaAlbaran is processed, not
                        ' just the first.
                        Dim dtLinea As DataTable = oLinea.Filter(New FilterItem("IDLineaAlbaran", FilterOperator.Equal, data("IDLineaAlbaran")), Nothing, Nothing)
                        If Not dtLinea Is Nothing AndAlso dtLinea.Rows.Count > 0 Then
                            Dim drLinea As DataRow
                            For Each drLinea In dtLinea.Select
                                If dtCriterio.Rows(0)("TipoCriterio") = enumCriteriosCalidad.LOCALIZACON_RECEPCION Then
                                    drLinea("IDDemerito") = data("IDDemerito")
                                End If
                                If Length(drLinea("IDIncidencia")) > 0 Then
                                    Dim oInci As New IncidenciaProveedor
                                    Dim dtInci As DataTable = oInci.SelOnPrimaryKey(drLinea("IDIncidencia"))
                                    If Not dtInci Is Nothing AndAlso dtInci.Rows.Count > 0 Then
                                        If dtCriterio.Rows(0)("TipoCriterio") = enumCriteriosCalidad.LOCALIZACON_RECEPCION Then
                                            dtInci.Rows(0)("IDDemerito") = data("IDDemerito")
                                        ElseIf dtCriterio.Rows(0)("TipoCriterio") = enumCriteriosCalidad.NUM_UNIDADES_DAADAS Then
                                            dtInci.Rows(0)("IDDemeritoReactividad") = data("IDDemerito")
                                        End If
                                        ' Each incidence is saved as soon as it is changed, inside
                                        ' the loop, whereas the receipt lines are saved together
                                        ' after the loop.
                                        BusinessHelper.UpdateTable(dtInci)
                                    End If
                                End If
                            Next
                            ' For NUM_UNIDADES_DAADAS the lines themselves were not edited, yet
                            ' the table is still passed to UpdateTable.
                            BusinessHelper.UpdateTable(dtLinea)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region " Reglas de Negocio 2"
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim oBrws As New BusinessRules
        ' Maps each edited column to its handler; Previsto and Real share one handler, and the
        ' handlers write their results straight into data.Current.
        oBrws.Add("IDDemerito", New Task(Of BusinessRuleData)(AddressOf AlbaranCompraValoracion.CambioDemerito))
        oBrws.Add("Diferencia", New Task(Of BusinessRuleData)(AddressOf AlbaranCompraValoracion.CambioDiferencia))
        oBrws.Add("Previsto", New Task(Of BusinessRuleData)(AddressOf AlbaranCompraValoracion.CambioPrevistoReal))
        oBrws.Add("Real", New Task(Of BusinessRuleData)(AddressOf AlbaranCompraValoracion.CambioPrevistoReal))
        oBrws.Add("Correcto", New Task(Of BusinessRuleData)(AddressOf AlbaranCompraValoracion.CambioCorrecto))
        Return oBrws
    End Function

    <Task()> Public Shared Sub CambioDemerito(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Compares the new demerit with the IDDemerito of the first stored valuation in this same
        ' table that has the row's IDCriterio. A match sets Correcto to False and any other value
        ' sets it to True. With no stored valuation for the criterion, Correcto is left as it was,
        ' and an emptied demerit changes nothing.
        If Length(data.Value) > 0 Then
            Dim dtCrite As DataTable = New AlbaranCompraValoracion().Filter(New FilterItem("IDCriterio", FilterOperator.Equal, data.Current("IDCriterio")), Nothing, Nothing)
            If Not dtCrite Is Nothing AndAlso dtCrite.Rows.Count > 0 Then
                If data.Value = dtCrite.Rows(0)("IDDemerito") Then
                    data.Current("Correcto") = False
                Else
                    data.Current("Correcto") = True
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioDiferencia(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then
            ' The new value is written into the row first so that the band lookup below reads it
            ' through data.Current("Diferencia").
            data.Current(data.ColumnName) = data.Value
            Dim dtCrite As DataTable = New CriterioValoracion().Filter(New FilterItem("IDCriterio", FilterOperator.Equal, data.Current("IDCriterio")), Nothing, Nothing)
            If Not dtCrite Is Nothing AndAlso dtCrite.Rows.Count > 0 Then
                Dim oLinea As New CriterioValoracionLinea
                ' The bands are the criterion's lines sorted by Hasta ascending, and the loop
                ' relies on that order.
                Dim dtLinea As DataTable = oLinea.Filter(New FilterItem("IDCriterio", FilterOperator.Equal, data.Current("IDCriterio")), "Hasta ASC", Nothing)
                If Not dtLinea Is Nothing AndAlso dtLinea.Rows.Count > 0 Then
                    ' Example with Hasta 5, 10, 20 giving demerits A, B, C and incorrect demerit
                    ' X: 3 and 7 give A, and 10 gives B because a value equal to the next Hasta
                    ' takes that next line. 15 gives B, 20 gives C, and 25 runs past the last
                    ' Hasta and gives X.
                    For n As Integer = 0 To dtLinea.Rows.Count - 1
                        If data.Current("Diferencia") >= dtLinea.Rows(n)("Hasta") Then
                            If n + 1 <> dtLinea.Rows.Count Then
                                If data.Current("Diferencia") < dtLinea.Rows(n + 1)("Hasta") Then
                                    data.Current("IDDemerito") = dtLinea.Rows(n)("IDDemerito")
                                    Exit For
                                ElseIf data.Current("Diferencia") = dtLinea.Rows(n + 1)("Hasta") Then
                                    data.Current("IDDemerito") = dtLinea.Rows(n + 1)("IDDemerito")
                                    Exit For
                                End If
                            Else
                                ' Last band: only a value strictly above its Hasta is out of
                                ' range. A value equal to it keeps the band's demerit, which
                                ' happens only with a single line, since otherwise an equal value
                                ' is caught one step earlier.
                                If data.Current("Diferencia") > dtLinea.Rows(n)("Hasta") Then
                                    data.Current("IDDemerito") = dtCrite.Rows(0)("IDDemeritoIncorrecto")
                                Else
                                    data.Current("IDDemerito") = dtLinea.Rows(n)("IDDemerito")
                                End If
                            End If
                        Else
                            ' This branch is reached only at the first line, because later lines
                            ' are visited only when the value exceeds the previous Hasta.
                            If data.Current("Diferencia") < dtLinea.Rows(n)("Hasta") Then
                                data.Current("IDDemerito") = dtLinea.Rows(n)("IDDemerito")
                                Exit For
                            End If
                        End If
                    Next
                    ' Correcto follows from the chosen demerit: False exactly when it is the
                    ' criterion's IDDemeritoIncorrecto, True otherwise.
                    If data.Current("IDDemerito") = dtCrite.Rows(0)("IDDemeritoIncorrecto") Then
                        data.Current("Correcto") = False
                    Else
                        data.Current("Correcto") = True
                    End If
                End If
            End If
        End If
    End Sub

    <Task()> Public Shared Sub CambioPrevistoReal(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then
            ' Stores the edited Previsto or Real value and then runs the same band lookup as
            ' CambioDiferencia. The lookup reads the row's current Diferencia, which this method
            ' does not recompute from Previsto and Real.
            data.Current(data.ColumnName) = data.Value
            Dim dtCrite As DataTable = New CriterioValoracion().Filter(New FilterItem("IDCriterio", FilterOperator.Equal, data.Current("IDCriterio")), Nothing, Nothing)
            If Not dtCrite Is Nothing AndAlso dtCrite.Rows.Count > 0 Then
                Dim oLinea As New CriterioValoracionLinea
                Dim dtLinea As DataTable = oLinea.Filter(New FilterItem("IDCriterio", FilterOperator.Equal, data.Current("IDCriterio")), "Hasta ASC", Nothing)
                If Not dtLinea Is Nothing AndAlso dtLinea.Rows.Count > 0 Then
                    For n As Integer = 0 To dtLinea.Rows.Count - 1
                        If data.Current("Diferencia") >= dtLinea.Rows(n)("Hasta") Then
                            If n + 1 <> dtLinea.Rows.Count Then
                                If data.Current("Diferencia") < dtLinea.Rows(n + 1)("Hasta") Then
                                    data.Current("IDDemerito") = dtLinea.Rows(n)("IDDemerito")
                                    Exit For
                                ElseIf data.Current("Diferencia") = dtLinea.Rows(n + 1)("Hasta") Then
                                    data.Current("IDDemerito") = dtLinea.Rows(n + 1)("IDDemerito")
                                    Exit For
                                End If
                            Else
                                If data.Current("Diferencia") > dtLinea.Rows(n)("Hasta") Then
                                    data.Current("IDDemerito") = dtCrite.Rows(0)("IDDemeritoIncorrecto")
                                Else
                                    data.Current("IDDemerito") = dtLinea.Rows(n)("IDDemerito")
                                End If
                            End If
                        Else
                            If data.Current("Diferencia") < dtLinea.Rows(n)("Hasta") Then
                                data.Current("IDDemerito") = dtLinea.Rows(n)("IDDemerito")
                                Exit For
                            End If
                        End If
                    Next
                    If data.Current("IDDemerito") = dtCrite.Rows(0)("IDDemeritoIncorrecto") Then
                        data.Current("Correcto") = False
                    Else
                        data.Current("Correcto") = True
                    End If
                End If
            End If
        End If
    End Sub


    <Task()> Public Shared Sub CambioCorrecto(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim dtCrite As DataTable = New CriterioValoracion().Filter(New FilterItem("IDCriterio", FilterOperator.Equal, data.Current("IDCriterio")), Nothing, Nothing)
            If Not dtCrite Is Nothing AndAlso dtCrite.Rows.Count > 0 Then
                ' data.Value is used as a Boolean: True takes the criterion's IDDemeritoCorrecto
                ' and False its IDDemeritoIncorrecto, while an unknown criterion leaves IDDemerito
                ' unchanged.
                If data.Value Then
                    data.Current("IDDemerito") = dtCrite.Rows(0)("IDDemeritoCorrecto")
                Else
                    data.Current("IDDemerito") = dtCrite.Rows(0)("IDDemeritoIncorrecto")
                End If
            End If
        End If
    End Sub

    <Serializable()> _
    Public Class DataDemerito
        Public Dt As DataTable
        Public NuevoDemerito As Integer
    End Class
    <Task()> Public Shared Sub ActualizaDemeritos(ByVal Data As DataDemerito, ByVal services As ServiceProvider)

        If Not Data.Dt Is Nothing AndAlso Data.Dt.Rows.Count > 0 Then
            ' The array is sized to Dt's row count and filled in Select order, with IDValoracion
            ' values taken as strings for the IN filter.
            Dim Valoraciones(Data.Dt.Rows.Count - 1) As String
            Dim cont As Integer = 0
            For Each dr As DataRow In Data.Dt.Select
                Valoraciones(cont) = dr("IDValoracion")
                cont += 1
            Next
            If Valoraciones.Length > 0 Then
                ' One query loads all listed valuations and IDs that are not found are skipped.
                ' Every row found gets NuevoDemerito, and a single UpdateTable call saves them
                ' all.
                Dim dtVal As DataTable = New AlbaranCompraValoracion().Filter(New Cyrinex.Expertis.Engine.InListFilterItem("IDValoracion", Valoraciones, Cyrinex.Expertis.Engine.FilterType.String), Nothing, Nothing)
                If Not dtVal Is Nothing AndAlso dtVal.Rows.Count > 0 Then
                    For Each drValora As DataRow In dtVal.Select
                        drValora("IDDemerito") = Data.NuevoDemerito
                    Next
                    BusinessHelper.UpdateTable(dtVal)
                End If
            End If
        End If
    End Sub
#End Region

End Class
