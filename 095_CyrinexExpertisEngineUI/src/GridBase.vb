Imports Cyrinex.Expertis.Engine.Controls
Imports Cyrinex.Expertis.Engine.DynamicSearch
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.CE
Imports Cyrinex.Expertis.Engine.CacheManager
Imports Janus.Data
Imports Cyrinex.Expertis.Engine.CAPA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.IO
Imports Cyrinex.Expertis.Engine.Classes
Imports Cyrinex.Expertis.Engine.JSON
Imports Janus.Windows.UI.CommandBars
Imports Cyrinex.Expertis.Engine.Enums
Imports Janus.Windows.UI.Dock
Imports Cyrinex.Expertis.Engine.JobScheduling
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports System.Drawing.Printing

Partial Public Class GridBase
    Inherits GridEX

End Class
