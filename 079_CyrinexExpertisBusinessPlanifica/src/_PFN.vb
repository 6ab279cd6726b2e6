' Holds the column names of manufacturing-need rows as string constants, each one's value spelled
' exactly like its own name, so other code can index row fields without typing literals. The class
' has no state and no methods, so there is no call order to keep. Option Compare Text applies only
' to string comparisons written in this file.
Option Compare Text
''' <summary>
''' Column-name constants for manufacturing-need rows. Several of them, such as Identificador and
''' IDLineaPlan, are also written as literals in NecesidadesFabricacion.FillDefaultValues. Renaming
''' a column means changing both places.
''' </summary>
Public Class _PFN

        ''' <summary>
        ''' Const values are copied into calling code at compile time, so a changed value reaches
        ''' other assemblies only after they are rebuilt.
        ''' </summary>
        Public Const IDNecesidad As String = "IDNecesidad"
        Public Const Origen As String = "Origen"
        Public Const Identificador As String = "Identificador"
        Public Const IDDocumento As String = "IDDocumento"
        Public Const IDArticulo As String = "IDArticulo"
        ''' <summary>
        ''' IDArticuloAnterior here and IDArticuloInicial at the end are separate column names, so
        ''' each must be used as written.
        ''' </summary>
        Public Const IDArticuloAnterior As String = "IDArticuloAnterior"
        Public Const IDCliente As String = "IDCliente"
        Public Const StockInicial As String = "StockInicial"
        Public Const StockFinal As String = "StockFinal"
        Public Const Cantidad As String = "Cantidad"
        Public Const CantidadNeta As String = "CantidadNeta"
        Public Const Necesidad As String = "Necesidad"
        Public Const OrigenPlanProductos As String = "OrigenPlanProductos"
        Public Const CreadaOrden As String = "CreadaOrden"
        Public Const FechaFabricacion As String = "FechaFabricacion"
        Public Const FechaNecesidad As String = "FechaNecesidad"
        Public Const FechaEntrega As String = "FechaEntrega"
        Public Const Semana As String = "Semana"
        Public Const Mes As String = "Mes"
        Public Const IDLineaPlan As String = "IDLineaPlan"
        Public Const IDGrupo As String = "IDGrupo"
        Public Const Plazo As String = "Plazo"
        Public Const IDUsuario As String = "IDUsuario"
        Public Const NDocumento As String = "NDocumento"
        Public Const IDArticuloInicial As String = "IDArticuloInicial"

End Class
