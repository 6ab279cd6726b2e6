''' <summary>
''' Marks the business object of the maintenance work orders (Mnto's MntoOT), the documents whose
''' control lines carry labour, materials, contractors and expenses.
''' </summary>
Public Interface IControlOT
End Interface
