' Business logic for two kinds of work lines: certification lines per job, and measurement lines.
' Each class gets a fresh key on add-new, runs shared work and job validations, and maps column
' changes to handlers that recompute dependent fields. Certification lines keep the period
' quantity, its percentage, the accumulated quantity and the accumulated percentage consistent
' against the job's planned quantity and earlier certifications. Both classes then derive Total
' from QPI and the dimensions. Option Compare Text makes the Select Case on column names
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

#Region "ObraCertificacionTrabajo"
Public Class ObraCertificacionTrabajo
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraCertificacionTrabajo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The base add-new tasks run first, then FillDefaultValues sets the line key.
    ''' </summary>
    Protected Overloads Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <TaskAttribute()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs key assignment through ProcessServer so it executes as a registered task with the
        ' same services.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <TaskAttribute()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Takes the key from AdminData.GetAutoNumeric rather than from any value the caller
        ' supplied.
        data("IDLineaCertificacionTrabajo") = AdminData.GetAutoNumeric()
    End Sub

    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
        ' The certification check is added after the work and job checks, so it runs only once
        ' those are registered.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDCertificacion)
    End Sub

    <TaskAttribute()> Public Shared Sub ValidarIDCertificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A zero-length certification id raises an error and stops validation of the row.
        If Length(data("IDCertificacion")) = 0 Then
            ApplicationService.GenerateError("La Certificación es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' The four quantity columns share one handler, which branches on the column that changed.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim result As New BusinessRules
        result.Add("CodTrabajo", AddressOf CambioTrabajo)
        result.Add("QPI", AddressOf RecalcularMedidas)
        result.Add("PIPorc", AddressOf RecalcularMedidas)
        result.Add("PIPorcOrigen", AddressOf RecalcularMedidas)
        result.Add("PIOrigen", AddressOf RecalcularMedidas)
        Return result
    End Function

    <TaskAttribute()> Public Shared Sub CambioTrabajo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Acts only when the new job code is non-empty and IDTrabajo is already set on the row.
        ' The planned quantity copied here is what RecalcularMedidas later reads from the context
        ' as QPrev.
        If Length(data.Value) > 0 AndAlso Length(data.Current("IDTrabajo")) > 0 Then
            Dim infoTrabajo As ObraTrabajoInfo
            With services.GetService(Of EntityInfoCache(Of ObraTrabajoInfo))()
                infoTrabajo = .GetEntity(data.Current("IDTrabajo"))
            End With
            data.Current("QPrev") = infoTrabajo.QPrev
            data.Current("ImpPrevTrabajoA") = infoTrabajo.ImpPrevTrabajoA
            data.Current("ImpPrevTrabajoVentaA") = infoTrabajo.ImpPrevTrabajoVentaA
        End If
    End Sub

    <TaskAttribute()> Public Shared Sub RecalcularMedidas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Requires a positive planned quantity, which guards every division by qPrev, and a
        ' certification id. If either is missing, even the edited value is not written to the row.
        If Nz(data.Context("QPrev"), 0) > 0 AndAlso Length(data.Current("IDCertificacion")) > 0 Then
            ' Stores the edited value first so the branches below read it from Current.
            data.Current(data.ColumnName) = data.Value
            Dim cancelarCambioSt As Boolean = False
            Dim qPrev As Double = data.Context("QPrev")
            Dim strColumns As String = "IDTrabajo, SUM(QPI) AS PIOrigen"
            ' Sums QPI over earlier certifications of the same job (lower IDCertificacion), giving
            ' the quantity already certified before this line.
            Dim strFilter As String = "IDTrabajo =" & data.Current("IDTrabajo") & " AND IDCertificacion<" & data.Current("IDCertificacion")
            ' When the context carries a certification type, only earlier certifications of that
            ' type are counted.
            If data.Context.ContainsKey("IdTipoCertificacion") Then
                strFilter &= " AND IDTipoCertificacion=" & data.Context("IDTipoCertificacion")

            End If
            strFilter &= " GROUP BY IDTrabajo"
            Dim dt As DataTable = (New DataEngine).Filter("vObraCertificacionTrabajo", strColumns, strFilter)
            Dim pIOrigen As Double
            ' With no earlier certifications, nothing has been certified yet, so the base is 0.
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                pIOrigen = dt.Rows(0)("PIOrigen")
            Else
                pIOrigen = 0
            End If
            ' Example with qPrev 200, earlier total 50 and QPI entered as 30: PIPorc = 30*100/200
            ' = 15, PIOrigen = 30+50 = 80, PIPorcOrigen = 80*100/200 = 40.
            Select Case data.ColumnName
                Case "QPI"
                    ' An emptied field is reset to 0, and Total is left unrecomputed.
                    If Length(data.Current("QPI")) = 0 Then
                        data.Current("QPI") = 0
                        cancelarCambioSt = True
                    Else
                        data.Current("PIPorc") = (data.Current("QPI") * 100) / qPrev
                        data.Current("PIOrigen") = data.Current("QPI") + pIOrigen
                        data.Current("PIPorcOrigen") = (data.Current("PIOrigen") * 100) / qPrev
                    End If
                Case "PIPorc"
                    If Length(data.Current("PIPorc")) = 0 Then
                        data.Current("PIPorc") = 0
                        cancelarCambioSt = True
                    Else
                        data.Current("QPI") = (qPrev * data.Current("PIPorc")) / 100
                        data.Current("PIOrigen") = data.Current("QPI") + pIOrigen
                        data.Current("PIPorcOrigen") = (data.Current("PIOrigen") * 100) / qPrev
                    End If
                Case "PIPorcOrigen"
                    If Length(data.Current("PIPorcOrigen")) = 0 Then
                        data.Current("PIPorcOrigen") = 0
                        cancelarCambioSt = True
                    Else
                        ' Reverse direction: PIPorcOrigen 40 with qPrev 200 gives PIOrigen 80, QPI
                        ' = 80-50 = 30, and PIPorc = 15.
                        data.Current("PIOrigen") = (qPrev * data.Current("PIPorcOrigen")) / 100
                        data.Current("QPI") = data.Current("PIOrigen") - pIOrigen
                        data.Current("PIPorc") = (data.Current("QPI") * 100) / qPrev
                    End If
                Case "PIOrigen"
                    If Length(data.Current("PIOrigen")) = 0 Then
                        data.Current("PIOrigen") = 0
                        cancelarCambioSt = True
                    Else
                        ' Entering the accumulated quantity backs out this line's QPI by
                        ' subtracting the earlier total.
                        data.Current("QPI") = data.Current("PIOrigen") - pIOrigen
                        data.Current("PIPorc") = (data.Current("QPI") * 100) / qPrev
                        data.Current("PIPorcOrigen") = (data.Current("PIOrigen") * 100) / qPrev
                    End If
            End Select
            If Not cancelarCambioSt Then
                Dim factorL, factorA, factorAn As Double
                ' A null or zero dimension counts as 1, so a missing dimension does not zero the
                ' total. For example, QPI 30, Largo 2, Alto null and Ancho 0.5 give 30*2*1*0.5 =
                ' 30.
                factorL = IIf(Nz(data.Current("Largo"), 0) = 0, 1, data.Current("Largo"))
                factorA = IIf(Nz(data.Current("Alto"), 0) = 0, 1, data.Current("Alto"))
                factorAn = IIf(Nz(data.Current("Ancho"), 0) = 0, 1, data.Current("Ancho"))
                data.Current("Total") = Nz(data.Current("QPI"), 0) * factorL * factorA * factorAn
            End If
        End If

    End Sub
End Class
#End Region

#Region "ObraMedicion"
''' <summary>
''' Measurement lines have no certification or planned-quantity logic; a change to QPI or any
''' dimension only recomputes Total.
''' </summary>
Public Class ObraMedicion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbObraMedicion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overloads Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <TaskAttribute()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)
    End Sub

    <TaskAttribute()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Same key scheme as certification lines, stored in IDLineaMedicion.
        data("IDLineaMedicion") = AdminData.GetAutoNumeric()
    End Sub

    Protected Overloads Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDObra)
        ' Unlike certification lines, no certification id is required here.
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim result As New BusinessRules
        result.Add("QPI", AddressOf CambioMedidas)
        result.Add("Largo", AddressOf CambioMedidas)
        result.Add("Alto", AddressOf CambioMedidas)
        result.Add("Ancho", AddressOf CambioMedidas)
        Return result
    End Function

    ''' <summary>
    ''' Runs for every mapped change without any guard. It stores the new value, then multiplies QPI
    ''' (null treated as 0) by the three dimensions, with null or zero treated as 1.
    ''' </summary>
    <TaskAttribute()> Public Shared Sub CambioMedidas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value
        Dim factorL, factorA, factorAn As Double
        factorL = IIf(Nz(data.Current("Largo"), 0) = 0, 1, data.Current("Largo"))
        factorA = IIf(Nz(data.Current("Alto"), 0) = 0, 1, data.Current("Alto"))
        factorAn = IIf(Nz(data.Current("Ancho"), 0) = 0, 1, data.Current("Ancho"))

        data.Current("Total") = Nz(data.Current("QPI"), 0) * factorL * factorA * factorAn


    End Sub

End Class
#End Region
