''' <summary>
''' A control the dashboard designer offers in its palette: its name, the image dragged onto the
''' table and a sample of the control, whose type tells the designer what to create.
''' </summary>
Public Class CtrlListInfo
    Public Name As String
    Public Image As PictureBox
    Public Control As Control

    Public Sub New(ByVal Name As String, ByVal Image As PictureBox, ByVal Control As Control)
        Me.Name = Name
        Me.Image = Image
        Me.Control = Control
    End Sub
End Class

''' <summary>
''' The controls a dashboard may hold: a chart, a grid of a data source and a report service page.
''' </summary>
Public Class ControlList

    ''' <summary>
    ''' One entry per kind of control, each with its palette image. The samples are made without
    ''' running their constructors: only their type is read, so no chart or grid is built for the
    ''' palette.
    ''' </summary>
    Public Shared Function GetControlList() As CtrlListInfo()
        Return New CtrlListInfo() { _
            Nuevo("Gráfico", GetType(CtrlMgrGraphic), "column-chart.ico"), _
            Nuevo("Grid", GetType(CtrlMgrGrid), "table.ico"), _
            Nuevo("Report Service", GetType(CtrlMgrReportService), "report.ico")}
    End Function

    Private Shared Function Nuevo(ByVal Nombre As String, ByVal Tipo As Type, ByVal Icono As String) As CtrlListInfo
        Dim Img As New PictureBox
        Img.Size = New Size(32, 32)
        Img.SizeMode = PictureBoxSizeMode.CenterImage
        Dim Ico As Icon = ExpertisApp.GetIcon(Icono, Nothing)
        If Ico IsNot Nothing Then Img.Image = Ico.ToBitmap()
        Dim Muestra As Control = CType(System.Runtime.Serialization.FormatterServices.GetUninitializedObject(Tipo), Control)
        Return New CtrlListInfo(Nombre, Img, Muestra)
    End Function

End Class
