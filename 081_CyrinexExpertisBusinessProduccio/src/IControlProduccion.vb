''' <summary>
''' What a production report's caller asks of the reports (OFControl): to post a report (a row, or
''' the first row of a table) with its consumption and output, and to delete one by its id.
''' </summary>
Public Interface IControlProduccion
    Function ControlProduccion(ByVal parteTrabajo As DataRow) As ControlProduccionUpdateData
    Function ControlProduccion(ByVal parteTrabajo As DataTable) As ControlProduccionUpdateData
    Sub EliminarOFControl(ByVal IDOFControl As Integer)
End Interface
