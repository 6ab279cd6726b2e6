''' <summary>
''' The kinds of journal entry (tbMaestroTipoApunte: IDTipoApunte, DescTipoApunte, Sistema). The
''' journal's entry screen (023 AsientoNuevo) lists them and hides the system ones (made by the
''' program only) from the user's choice.
''' </summary>
Public Class TipoApunte
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoApunte"
    Public Const C_IDTipoApunte As String = "IDTipoApunte"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
