' Declares the two grids of this form, a partial class built on SimpleMnto, as public WithEvents
' fields so that methods of the class can handle their events with Handles clauses.
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosTemporales.Codigos
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.Dialogs.Implementation
Imports Cyrinex.Expertis.Engine.DatosTemporales
Imports Cyrinex.Expertis.Business.Calidad
Imports System.Drawing
Imports Cyrinex.Expertis.Engine.DataOperations
Imports system.IO
Imports Cyrinex.Expertis.Applications.Etiquetas.Impresion
Imports Cyrinex.Expertis.Application.ERP.Etiquetas

Partial Public Class MntoCopiaRutaEstructura
    Inherits SimpleMnto

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Because the field is WithEvents, assigning it a new grid moves any Handles GridRutas
    ''' handlers from the old instance to the new one.
    ''' </summary>
    Public WithEvents GridRutas As Engine.UI.Grid
    ''' <summary>
    ''' The same applies here: Handles GridEstructuras handlers follow whatever instance this field
    ''' holds.
    ''' </summary>
    Public WithEvents GridEstructuras As Engine.UI.Grid
#End Region
End Class
