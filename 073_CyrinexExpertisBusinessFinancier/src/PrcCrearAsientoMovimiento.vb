' Posts one entry header. The header is turned into a DocumentoAsientoContable, CuentaBanco and
' CuentaConcepto then run on that document in that order, and the finished document is added to
' the shared result.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Partial Public Class PrcCrearAsientoMovimiento
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaConcepto)

        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

End Class
