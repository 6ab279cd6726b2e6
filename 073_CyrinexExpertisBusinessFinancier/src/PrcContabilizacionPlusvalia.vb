' Builds and runs the posting of plusvalía entries for one process run. PrepararDatosContabilizar
' reads the run's rows from vPlusvaliaContActualizarElemento and makes one AsientoCab per distinct
' element. ValidarExistenDatosContabilizar then checks that array, PrcCrearAsientoPlusvalia runs
' once for each entry, and GetResultado produces the ResultContabilizacion.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class PrcContabilizacionPlusvalia
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcContabilizacion, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacion, AsientoCab())(AddressOf PrepararDatosContabilizar)

        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        Me.AddForEachTask(Of PrcCrearAsientoPlusvalia)()

        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)

    End Sub

    ''' <summary>
    ''' Rows are sorted by IDElemento so that equal ids sit next to each other, and Documento
    ''' remembers the last id seen. Under Option Compare Text the comparison ignores case, so ids
    ''' that differ only in case share one entry.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacion, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As AsientoCab()

        Dim Fil As New Filter
        Dim dt As DataTable
        Dim vectorAsientos() As AsientoCab
        Dim oRow As DataRow
        Dim ok As ElementoContabilizar
        Dim filDocumento As Filter
        Dim Documento As String

        Fil.Add(New Engine.GuidFilterItem("IDProcess", data.IDProcess))

        dt = New Engine.BE.DataEngine().Filter("vPlusvaliaContActualizarElemento", Fil)

        ReDim vectorAsientos(-1)
        For Each oRow In dt.Select(Nothing, "IDElemento")
            If Documento <> oRow("IDElemento") Then
                ReDim Preserve vectorAsientos(vectorAsientos.Length)

                ' The entry is dated with the element's last posting date, or today when that is
                ' null. NDocumento and IDConcepto both receive the element id, and the view row
                ' travels with the item.
                vectorAsientos(vectorAsientos.Length - 1) = New AsientoCab(data.IDEjercicio, Nz(oRow("FechaUltimaContabilizacion"), Today), BusinessEnum.enumDiarioTipoApunte.ApunteAmortizacion)
                vectorAsientos(vectorAsientos.Length - 1).DescApunte = data.DescApunte
                vectorAsientos(vectorAsientos.Length - 1).IDProcess = data.IDProcess
                filDocumento = New Filter
                filDocumento.Add(New StringFilterItem("IDDocumento", oRow("IDElemento")))
                ok = New ElementoContabilizar
                ok.DescApunte = vectorAsientos(vectorAsientos.Length - 1).DescApunte
                ok.NDocumento = oRow("IDElemento")
                ok.IDConcepto = oRow("IDElemento")

                ok.Row = oRow
                ok.AsientoCabecera = vectorAsientos(vectorAsientos.Length - 1)

                vectorAsientos(vectorAsientos.Length - 1).Add(ok)

                Documento = oRow("IDElemento")
            End If
        Next

        Return vectorAsientos
    End Function
End Class
