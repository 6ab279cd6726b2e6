Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Partial Public Class PrcCrearAsientoMovimiento
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of Cyrinex.Expertis.Engine.BE.AsientoCab)

    ''' <summary>
    ''' The entry document is created first. The CuentaBanco and CuentaConcepto steps then work on
    ''' it, and the document is added to the result last.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of Cyrinex.Expertis.Engine.BE.AsientoCab, Cyrinex.Expertis.Engine.BE.DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of Cyrinex.Expertis.Engine.BE.DocumentoAsientoContable)(AddressOf CuentaBanco)
        Me.AddTask(Of Cyrinex.Expertis.Engine.BE.DocumentoAsientoContable)(AddressOf CuentaConcepto)

        Me.AddTask(Of Cyrinex.Expertis.Engine.BE.DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

End Class
