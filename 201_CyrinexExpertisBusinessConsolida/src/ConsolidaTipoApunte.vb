''' <summary>
''' Entry types of the spreadsheet import: the TipoAsiento text of a line and the journal entry
''' type (IDTipoApunte) that ImportarExcel gives it.
''' </summary>
Public Class ConsolidaTipoApunte
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbConsolidaTipoApunte"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
