''' <summary>
''' Hosts the chart preview control that FrmPreviewReportChart fills with a report.
''' </summary>
Public Class CtrlPreviewChart

End Class
