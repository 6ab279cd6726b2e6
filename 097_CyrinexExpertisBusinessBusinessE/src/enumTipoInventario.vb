Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The company's kind of inventory (parameter TIPOINVENT, Parametro.TipoInventario): periodic, or
    ''' permanent, whose stock movements are posted as they are made (the sales delivery note screen
    ''' checks the movements after a note's new date by it).
    ''' </summary>
    Public Enum enumTipoInventario
        Periodico = 0
        Permanente = 1
    End Enum

End Namespace
