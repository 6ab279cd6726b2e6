' Adds one combo box field to the partial maintenance form that inherits SimpleMnto, inside its
' designer region, so that other parts of the class can reach the control and handle its events.
Imports Cyrinex.Expertis.Business.OrdenFabricacion
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Classes.Produccion
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum


Partial Public Class MntoOrdenFabricacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets methods elsewhere in the partial class handle this combo box's events
    ''' through Handles clauses; the field stays Nothing until other code assigns a control to it.
    ''' </summary>
    Public WithEvents CmbOFOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
#End Region
End Class
