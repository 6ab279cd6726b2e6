''' <summary>
''' The changes made to the lines of a delivery programme (tbHistPrograma, keyed by an autonumeric
''' IDHistPrograma): for a line (IDLineaPrograma), whether its quantity changed and its date moved,
''' the quantity and delivery date it had and the ones it took (when and by whom: the audit fields).
''' ProgramaLinea writes them; 052's FrmMod shows those of a line.
''' </summary>
Public Class HistPrograma
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistPrograma"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
