' Handles the measurement lines of a certificate in tbObraCertificacionMedicion. New lines get an
' auto-numeric key, and edits to the quantity, percentage and dimension columns are all routed
' through one business rule, RecalcularMedidas. That rule keeps the four related quantity columns
' consistent with the total in the context's PIMedicion and with what earlier certificates already
' recorded for the same measurement line. It then recomputes Total from the quantity and the
' dimensions. Validation adds the GeneralObras trabajo check to the base tasks.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Extensibility
Imports Cyrinex.Expertis.Engine
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Data

Public Class ObraCertificacionMedicion
    Inherits BusinessHelper

#Region " Nombre de tabla "

    Private Const cnEntidad As String = "tbObraCertificacionMedicion"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Add "

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key is set when the row is created, before any save.
        data("IDLineaCertificacion") = AdminData.GetAutoNumeric
    End Sub
#End Region

#Region " Tareas sobre Negocio "
    ''' <summary>
    ''' All seven columns map to the same task, which branches on data.ColumnName to decide what to
    ''' recalculate.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim Rules As New BusinessRules
        Rules.Add("QPI", New Task(Of BusinessRuleData)(AddressOf RecalcularMedidas))
        Rules.Add("PIPorc", New Task(Of BusinessRuleData)(AddressOf RecalcularMedidas))
        Rules.Add("PIPorcOrigen", New Task(Of BusinessRuleData)(AddressOf RecalcularMedidas))
        Rules.Add("PIOrigen", New Task(Of BusinessRuleData)(AddressOf RecalcularMedidas))
        Rules.Add("Largo", New Task(Of BusinessRuleData)(AddressOf RecalcularMedidas))
        Rules.Add("Alto", New Task(Of BusinessRuleData)(AddressOf RecalcularMedidas))
        Rules.Add("Ancho", New Task(Of BusinessRuleData)(AddressOf RecalcularMedidas))

        Return Rules
    End Function

    <Task()> Public Shared Sub RecalcularMedidas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Dimension columns only store the new value. The other four columns trigger the quantity
        ' recalculation, which requires a non-zero PIMedicion in the context and a line tied to an
        ' IDLineaMedicion.
        If data.ColumnName <> "Largo" AndAlso data.ColumnName <> "Alto" AndAlso data.ColumnName <> "Ancho" Then
            If Nz(data.Context.Item("PIMedicion"), 0) <> 0 AndAlso Length(data.Current.Item("IDLineaMedicion")) > 0 Then
                'Recalculo el operario PI
                Dim QPITotal As Double = CType(data.Context.Item("PIMedicion"), Double)
                Dim cColums As String = "IDLineaMedicion, SUM(QPI) AS PIOrigenMedicion"

                ' Sums QPI over the other lines for the same IDLineaMedicion in earlier
                ' certificates (lower IDCertificacion). The sum is limited to IDTipoCertificacion
                ' when the context supplies it, and it gives the amount already certified before
                ' this line.
                Dim cFilter As String = "IDLineaMedicion =" & data.Current.Item("IDLineaMedicion")
                cFilter &= " AND IDLineaCertificacion<>" & data.Current.Item("IDLineaCertificacion")

                If (data.Context.ContainsKey("IDTipoCertificacion")) Then
                    cFilter &= " AND IDTipoCertificacion=" & data.Context.Item("IDTipoCertificacion")
                End If

                cFilter &= " AND IDCertificacion<" & data.Current.Item("IDCertificacion")
                cFilter &= " GROUP BY IDLineaMedicion"

                Dim dtAux As DataTable = New DataEngine().Filter("vObraCertificacionMedicion", cColums, cFilter)

                'Ahora calculo las medidas introducidas con esta combinación
                Dim PIAnterior As Double
                ' PIAnterior stays 0 when there are no earlier lines.
                If Not dtAux Is Nothing AndAlso dtAux.Rows.Count > 0 Then
                    PIAnterior = CType(dtAux.Rows(0).Item("PIOrigenMedicion"), Double)
                End If

                data.Current.Item(data.ColumnName) = data.Value
                ' QPI is this certificate's quantity and PIOrigen is the running total to date
                ' (QPI + PIAnterior); each percentage relates one of them to PIMedicion. With
                ' PIMedicion 200 and PIAnterior 50, entering QPI 30 gives PIPorc 15, PIOrigen 80
                ' and PIPorcOrigen 40. Entering PIPorcOrigen 60 gives PIOrigen 120, QPI 70 and
                ' PIPorc 35.
                Select Case data.ColumnName
                    Case "QPI"
                        data.Current.Item("PIPorc") = (data.Current.Item("QPI") * 100) / QPITotal
                        data.Current.Item("PIOrigen") = data.Current.Item("QPI") + PIAnterior
                        data.Current.Item("PIPorcOrigen") = (data.Current.Item("PIOrigen") * 100) / QPITotal

                    Case "PIPorc"
                        data.Current.Item("QPI") = (QPITotal * data.Current.Item("PIPorc")) / 100
                        data.Current.Item("PIOrigen") = data.Current.Item("QPI") + PIAnterior
                        data.Current.Item("PIPorcOrigen") = (data.Current.Item("PIOrigen") * 100) / QPITotal

                    Case "PIPorcOrigen"
                        data.Current.Item("PIOrigen") = (QPITotal * data.Current.Item("PIPorcOrigen")) / 100
                        data.Current.Item("QPI") = data.Current.Item("PIOrigen") - PIAnterior
                        data.Current.Item("PIPorc") = (data.Current.Item("QPI") * 100) / QPITotal

                    Case "PIOrigen"
                        data.Current.Item("QPI") = data.Current.Item("PIOrigen") - PIAnterior
                        data.Current.Item("PIPorc") = (data.Current.Item("QPI") * 100) / QPITotal
                        data.Current.Item("PIPorcOrigen") = (data.Current.Item("PIOrigen") * 100) / QPITotal
                End Select
            End If
        Else
            data.Current.Item(data.ColumnName) = data.Value
        End If
        ' Total is recomputed on every rule call, dimension changes included. A missing or zero
        ' dimension counts as 1, so QPI 4 with Largo 2.5, Alto 0 and Ancho null gives a Total of
        ' 10.
        Dim dblLargo, dblAlto, dblAncho As Double
        dblLargo = CType(IIf(Nz(data.Current.Item("Largo"), 0) = 0, 1, data.Current.Item("Largo")), Double)
        dblAlto = CType(IIf(Nz(data.Current.Item("Alto"), 0) = 0, 1, data.Current.Item("Alto")), Double)
        dblAncho = CType(IIf(Nz(data.Current.Item("Ancho"), 0) = 0, 1, data.Current.Item("Ancho")), Double)
        data.Current("Total") = Nz(data.Current.Item("QPI"), 0) * dblLargo * dblAlto * dblAncho
    End Sub

#End Region

#Region " Validate "

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' The GeneralObras trabajo check runs after the base validation tasks.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
    End Sub

#End Region

End Class
