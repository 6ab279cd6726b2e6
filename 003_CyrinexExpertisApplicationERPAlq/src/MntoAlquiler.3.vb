Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions

Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Mnto.MantenimientoClientes
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.XCalendar
Imports Cyrinex.Expertis.Business.Alquiler

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.AlbaranVenta
Imports Cyrinex.Expertis.Application.ERP.Obras.Common
Partial Public Class MntoAlquiler
    Inherits SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "


#End Region

End Class
