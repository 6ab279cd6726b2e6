''' <summary>
''' The changes made to the lines of a purchase programme (tbHistProgramaCompra, keyed by an
''' autonumeric IDHistProg): for a line (IDLineaPrograma), whether its quantity changed and its date
''' moved, the quantity and delivery date it had and the ones it took (when and by whom: the audit
''' fields). ProgramaCompraLinea writes them; 194's FrmMod and MntoHistProg show them.
''' </summary>
Public Class HistProgramaCompra
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistProgramaCompra"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
