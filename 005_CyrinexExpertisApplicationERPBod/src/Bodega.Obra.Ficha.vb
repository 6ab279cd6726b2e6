' Declares part of a maintenance form class, derived from the engine's SimpleMnto base, and adds
' one check box field to it.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.Controls
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Engine.Global
Imports Janus.Windows.UI.Tab
Imports Cyrinex.Expertis.Business.Negocio.Campana.LogicaMenu
Imports Janus.Windows.UI.Dock
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Negocio.Obra
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.Bodega.Proyecto
Imports Cyrinex.Expertis.Business.Bodega.Proyecto
Imports Cyrinex.Expertis.Business.Negocio.Obra.Preventa

Partial Public Class BdgObraFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' WithEvents lets any method of the class handle this check box's events through a Handles
    ''' clause, and assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Public WithEvents chkInversion As Cyrinex.Expertis.Engine.UI.CheckBox

End Class
