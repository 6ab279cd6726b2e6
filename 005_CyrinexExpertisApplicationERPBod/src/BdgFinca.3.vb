' Declares part of the BdgFinca class, which derives from SimpleMnto, adding one Tab field whose
' events other parts of the class can handle.
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Business.FWConfiguration
Imports Cyrinex.Expertis.Engine.BE.ClientEntities
Imports Cyrinex.Expertis.Engine.Services
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.ProcessManager
Imports Cyrinex.Expertis.Engine.Business
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in the partial class bind to this Tab's events, and
    ''' assigning a new instance moves those handlers onto it.
    ''' </summary>
    Public WithEvents tspLineas As Cyrinex.Expertis.Engine.UI.Tab

End Class
