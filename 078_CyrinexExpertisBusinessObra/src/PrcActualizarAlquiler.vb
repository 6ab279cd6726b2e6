' Defines an update process for a DocumentoAlquiler by registering a chain of task delegates with
' the Process base; Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE

Public Class PrcActualizarAlquiler
    Inherits Process(Of DocumentoAlquiler)

    Public Overrides Sub RegisterTasks()
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoAlquiler.AsignarValores)
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoObra.RecalcularMaterialesModCentros)
        ' Sits after AsignarValores and RecalcularMaterialesModCentros and before the calendar,
        ' deposit and serial-number tasks, so reordering these AddTask calls changes the sequence
        ' the process holds.
        AddTask(Of DocumentoAlquiler)(AddressOf Comunes.UpdateDocument)
        AddTask(Of DocumentoAlquiler)(AddressOf Comunes.MarcarComoActualizado)
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoAlquiler.TratarCalendarioAlquiler)
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoAlquiler.TratarCambioDocumento)
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoAlquiler.OrdenarTarifaAlquiler)
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoAlquiler.ContabilizacionFianza)
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoAlquiler.GestionNumeroDeSerie)
        AddTask(Of DocumentoAlquiler)(AddressOf ProcesoAlquiler.RestaurarEstadoActivo)
    End Sub
End Class
