' Hosts one chart inside a Windows Forms user control and keeps the settings and display texts
' that describe it. GetOptionsSource turns a tagged options string into a DataOptionsSource,
' filling the chart settings and looking up readable descriptions. SetSource hands only the chart
' settings to the inner chart, while the OptionsSource property holds the copy that the tooltip
' and the configuration dialog read. In design mode, a right click or MostrarConfiguracion opens
' the configuration dialog. That dialog either replaces the stored settings and refreshes chart
' and tooltip, or asks the container to remove the control through BorrarControl.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System

Public Class CtrlMgrGraphic

    Inherits System.Windows.Forms.UserControl

#Region "Variables y Propiedades"

    ''' <summary>
    ''' Raised only from AbrirForm, when the dialog is accepted with its delete flag set; the
    ''' arguments come from LayoutSource, column first, then row.
    ''' </summary>
    Public Event BorrarControl(ByVal Col As Integer, ByVal Row As Integer)

    ''' <summary>
    ''' Held by value: the OptionsSource getter returns a copy, so changing a field through the
    ''' property leaves this field untouched; callers must assign a whole DataOptionsSource.
    ''' </summary>
    Private MOptionsSource As DataOptionsSource

    Public Property OptionsSource() As DataOptionsSource
        Get
            Return MOptionsSource
        End Get
        Set(ByVal Value As DataOptionsSource)
            MOptionsSource = Value
        End Set
    End Property

#Region "DataStructures"

    ''' <summary>
    ''' Pairs the chart settings with the description texts that SetToolTip prints.
    ''' </summary>
    Public Structure DataOptionsSource

        Public GrpInfo As GraphicInfo
        Public DescEntidad As String
        Public DescArea As String
        Public DescSentencia As String
        Public DescTipoG As String
        Public DescEstiloG As String
        Public DescUdMedida As String

        Public Sub New(ByVal GrpInfo As GraphicInfo, ByVal DescEntidad As String, _
                        ByVal DescArea As String, ByVal DescSentencia As String, _
                        ByVal DescTipoG As String, ByVal DescEstiloG As String, ByVal DescUdMedida As String)
            Me.GrpInfo = GrpInfo
            Me.DescEntidad = DescEntidad
            Me.DescArea = DescArea
            Me.DescSentencia = DescSentencia
            Me.DescTipoG = DescTipoG
            Me.DescEstiloG = DescEstiloG
            Me.DescUdMedida = DescUdMedida
        End Sub

    End Structure

    ''' <summary>
    ''' Grid position and spans of the control; in this class only Col and Row are read, to identify
    ''' the control in BorrarControl.
    ''' </summary>
    Public Structure DataLayoutSource
        Public Row As Integer
        Public Col As Integer
        Public RowSpan As Integer
        Public ColSpan As Integer

        Public Sub New(ByVal Row As Integer, ByVal Col As Integer, ByVal RowSpan As Integer, ByVal ColSpan As Integer)
            Me.Row = Row
            Me.Col = Col
            Me.RowSpan = RowSpan
            Me.ColSpan = ColSpan
        End Sub
    End Structure

    Private MLayoutSource As DataLayoutSource

    Public Property LayoutSource() As DataLayoutSource
        Get
            Return MLayoutSource
        End Get
        Set(ByVal Value As DataLayoutSource)
            MLayoutSource = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' False until the container sets EstadoDiseño, so neither the right click nor
    ''' MostrarConfiguracion opens the dialog before that.
    ''' </summary>
    Private MEstadoDiseño As Boolean

    Public WriteOnly Property EstadoDiseño() As Boolean
        Set(ByVal Value As Boolean)
            MEstadoDiseño = Value
        End Set
    End Property

    ''' <summary>
    ''' Copied from the dialog's UpdateForm on each accepted edit; a cancel or a delete leaves the
    ''' previous value.
    ''' </summary>
    Private MUpdate As Boolean = False
    Public ReadOnly Property UpdateForm() As Boolean
        Get
            Return MUpdate
        End Get
    End Property


#End Region

#Region "Procedimientos Públicos"

    ''' <summary>
    ''' Each value is the text between an opening and a closing tag; a missing tag leaves its value
    ''' empty, and a closing tag must follow its opening tag for Substring to get a valid length.
    ''' </summary>
    Public Function GetOptionsSource(ByVal StrOptions As String) As DataOptionsSource
        Dim IdEntidad As String = String.Empty, AreaGrafico As String, IdGrafico As String
        Dim TipoGrafico As String, EstiloGrafico As String, Ver2D As String, VerLeyenda As String
        Dim VerResultado As String, UdMedida As String, campofiltro As String, campovalorfiltro As String

        Dim dtIDGR As DataTable

        'IdEntidad
        If StrOptions.IndexOf("<Entidad>") <> -1 Then
            ' Start is the index just past the opening tag, and the length works out to closing
            ' index minus that start; for "<Entidad>Art</Entidad>" the start is 0 + 9 = 9 and the
            ' length is (12 - 18) - 0 + 9 = 3, giving "Art". Every tag below uses the same
            ' pattern, with twice its tag length subtracted.
            IdEntidad = StrOptions.Substring(StrOptions.IndexOf("<Entidad>") + 9, _
                        ((StrOptions.IndexOf("</Entidad>") - 18) - StrOptions.IndexOf("<Entidad>") + 9))
        End If

        'area grafico
        AreaGrafico = String.Empty
        If StrOptions.IndexOf("<AreaGrafico>") <> -1 Then
            AreaGrafico = StrOptions.Substring(StrOptions.IndexOf("<AreaGrafico>") + 13, _
                ((StrOptions.IndexOf("</AreaGrafico>") - 26) - StrOptions.IndexOf("<AreaGrafico>") + 13))
        End If

        'IDGrafico
        IdGrafico = String.Empty
        If StrOptions.IndexOf("<IDGrafico>") <> -1 Then
            IdGrafico = StrOptions.Substring(StrOptions.IndexOf("<IDGrafico>") + 11, _
                ((StrOptions.IndexOf("</IDGrafico>") - 22) - StrOptions.IndexOf("<IDGrafico>") + 11))
        End If

        'tipo grafico
        TipoGrafico = String.Empty
        If StrOptions.IndexOf("<TipoGrafico>") <> -1 Then
            TipoGrafico = StrOptions.Substring(StrOptions.IndexOf("<TipoGrafico>") + 13, _
                ((StrOptions.IndexOf("</TipoGrafico>") - 26) - StrOptions.IndexOf("<TipoGrafico>") + 13))
        End If

        'estilo grafico
        EstiloGrafico = String.Empty
        If StrOptions.IndexOf("<EstiloGrafico>") <> -1 Then
            EstiloGrafico = StrOptions.Substring(StrOptions.IndexOf("<EstiloGrafico>") + 15, _
                ((StrOptions.IndexOf("</EstiloGrafico>") - 30) - StrOptions.IndexOf("<EstiloGrafico>") + 15))
        End If

        'Ver2D
        Ver2D = String.Empty
        ' The <Ver3D> tag is read into Ver2D and later sets the Ver3D flag.
        If StrOptions.IndexOf("<Ver3D>") <> -1 Then
            Ver2D = StrOptions.Substring(StrOptions.IndexOf("<Ver3D>") + 7, _
                ((StrOptions.IndexOf("</Ver3D>") - 14) - StrOptions.IndexOf("<Ver3D>") + 7))
        End If

        'VerLeyenda
        VerLeyenda = String.Empty
        If StrOptions.IndexOf("<VerLeyenda>") <> -1 Then
            VerLeyenda = StrOptions.Substring(StrOptions.IndexOf("<VerLeyenda>") + 12, _
                ((StrOptions.IndexOf("</VerLeyenda>") - 24) - StrOptions.IndexOf("<VerLeyenda>") + 12))
        End If

        'VerResultado
        VerResultado = String.Empty
        If StrOptions.IndexOf("<VerResultados>") <> -1 Then
            VerResultado = StrOptions.Substring(StrOptions.IndexOf("<VerResultados>") + 15, _
                ((StrOptions.IndexOf("</VerResultados>") - 30) - StrOptions.IndexOf("<VerResultados>") + 15))
        End If

        'udmedida
        UdMedida = String.Empty
        If StrOptions.IndexOf("<UDMedida>") <> -1 Then
            UdMedida = StrOptions.Substring(StrOptions.IndexOf("<UDMedida>") + 10, _
                ((StrOptions.IndexOf("</UDMedida>") - 20) - StrOptions.IndexOf("<UDMedida>") + 10))
        End If

        campofiltro = String.Empty
        campovalorfiltro = String.Empty
        'CampoFiltro
        If StrOptions.IndexOf("<CampoFiltro>") <> -1 Then
            campofiltro = StrOptions.Substring(StrOptions.IndexOf("<CampoFiltro>") + 13, _
                ((StrOptions.IndexOf("</CampoFiltro>") - 26) - StrOptions.IndexOf("<CampoFiltro>") + 13))
            ' CampoValorFiltro is read only when CampoFiltro is present, so both tags must be in
            ' the string together.
            campovalorfiltro = StrOptions.Substring(StrOptions.IndexOf("<CampoValorFiltro>") + 18, _
            ((StrOptions.IndexOf("</CampoValorFiltro>") - 36) - StrOptions.IndexOf("<CampoValorFiltro>") + 18))
        End If

        GetOptionsSource = New DataOptionsSource()
        ' Converting an empty string to Integer or Boolean throws, so IDGrafico, TipoGrafico,
        ' UDMedida, Ver3D, VerLeyenda and VerResultados must all be present; CBool takes text such
        ' as "True", "False" or a number.
        GetOptionsSource.GrpInfo = New Cyrinex.Expertis.Business.General.GraphicInfo(CType(IdGrafico, Integer), False)
        GetOptionsSource.GrpInfo.IDGrafico = CInt(IdGrafico)
        GetOptionsSource.GrpInfo.Entidad = IdEntidad
        GetOptionsSource.GrpInfo.EstiloGrafico = EstiloGrafico
        GetOptionsSource.GrpInfo.TipoGrafico = CInt(TipoGrafico)
        GetOptionsSource.GrpInfo.TipoAreaGrafico = Nz(AreaGrafico, -1)
        GetOptionsSource.GrpInfo.UDMedida = CInt(UdMedida)
        GetOptionsSource.GrpInfo.FilterOptions.Ver3D = CBool(Ver2D)
        GetOptionsSource.GrpInfo.FilterOptions.VerLeyenda = CBool(VerLeyenda)
        GetOptionsSource.GrpInfo.FilterOptions.VerResultados = CBool(VerResultado)

        ' DescArea is left Nothing when no area text was found.
        If Length(AreaGrafico) > 0 Then GetOptionsSource.DescArea = RecuperarDescripcionEnumerado("enumTipoAreaGrafico", CInt(AreaGrafico))
        GetOptionsSource.DescEntidad = IdEntidad
        GetOptionsSource.DescEstiloG = EstiloGrafico
        GetOptionsSource.DescUdMedida = RecuperarDescripcionEnumerado("enumUDMedidaNums", CInt(UdMedida))

        Dim helper As New Graficos

        ' The graph's description comes from the first row whose IDGrafico matches; with no table
        ' or no rows DescSentencia stays Nothing.
        dtIDGR = helper.Filter(New FilterItem("IDGrafico", FilterOperator.Equal, CInt(IdGrafico)), Nothing, Nothing)
        If Not dtIDGR Is Nothing Then
            If dtIDGR.Rows.Count > 0 Then
                GetOptionsSource.DescSentencia = CStr(dtIDGR.Rows(0).Item("Descripcion"))
            End If
        End If
        GetOptionsSource.DescTipoG = RecuperarDescripcionEnumerado("enumTipoGrafico", CInt(TipoGrafico))

        GetOptionsSource.GrpInfo.FilterOptions.CamposEntidad = campofiltro
        GetOptionsSource.GrpInfo.FilterOptions.ValorCamposEntidad = campovalorfiltro


    End Function

    ''' <summary>
    ''' Only the chart settings reach the inner chart; the descriptions are not kept, so
    ''' OptionsSource must also be set for the tooltip and the dialog.
    ''' </summary>
    Public Sub SetSource(ByVal Source As DataOptionsSource)
        CtrlGrafico1.CtrlGraphicInfo = Source.GrpInfo
    End Sub

    ''' <summary>
    ''' Outside design mode it returns False without showing anything.
    ''' </summary>
    Public Function MostrarConfiguracion() As Boolean
        If MEstadoDiseño Then
            Return AbrirForm()
        End If
    End Function

    ''' <summary>
    ''' Returns True whenever the dialog closes with OK, including a delete request, and False on
    ''' any other result; the Using block disposes the dialog afterwards.
    ''' </summary>
    Private Function AbrirForm() As Boolean
        Using frm As New FrmConfigGraficos
        ' With no stored settings the dialog opens without pre-filled data.
        If Not MOptionsSource.GrpInfo Is Nothing Then
            frm.DatosGrafico = MOptionsSource.GrpInfo
        End If

        '' ''DialogResult.OK retorna TRUE, DialogResult.Cancel retorna FALSE.
        If frm.ShowDialog = DialogResult.OK Then
            ' An edit is applied only when the dialog returned data and no delete was asked for;
            ' OK with no data and no delete changes nothing but still returns True.
            If Not frm.DatosGrafico Is Nothing AndAlso Not frm.BorrarControl Then
                MOptionsSource.GrpInfo = frm.DatosGrafico
                MOptionsSource.DescEntidad = frm.DescEntidad
                MOptionsSource.DescArea = frm.DescArea
                MOptionsSource.DescSentencia = frm.DescSentencia
                MOptionsSource.DescTipoG = frm.DescTipoG
                MOptionsSource.DescEstiloG = frm.DescEstiloG
                MOptionsSource.DescUdMedida = CStr(frm.DescUDMedida)
                MUpdate = frm.UpdateForm

                ' The chart gets the new settings before the tooltip is rebuilt from the
                ' descriptions just stored.
                CtrlGrafico1.CtrlGraphicInfo = frm.DatosGrafico
                SetToolTip()

                Return True

            ElseIf frm.BorrarControl Then
                RaiseEvent BorrarControl(Me.LayoutSource.Col, Me.LayoutSource.Row)
            End If
            Return True
        Else
            Return False
        End If
        End Using

    End Function


    ''' <summary>
    ''' Reads MOptionsSource.GrpInfo without a check, so it needs stored settings; each heading line
    ''' is followed by a blank line.
    ''' </summary>
    Public Sub SetToolTip()
        Dim ToolTipText As String = String.Empty

        ToolTipText = ToolTipText + "Entidad: " + MOptionsSource.DescEntidad + " / Área: " + MOptionsSource.DescArea + vbCrLf + vbCrLf
        ToolTipText = ToolTipText + "Sentencia: " + MOptionsSource.DescSentencia + vbCrLf + vbCrLf
        ToolTipText = ToolTipText + "Tipo Gráfico: " + MOptionsSource.DescTipoG + vbCrLf + vbCrLf
        ToolTipText = ToolTipText + "Estilo Gráfico: " + MOptionsSource.DescEstiloG + vbCrLf + vbCrLf
        ToolTipText = ToolTipText + "UD. Medida: " + MOptionsSource.DescUdMedida + vbCrLf + vbCrLf


        ' The header is also written when both field filter values are set, though only the three
        ' flags add item lines under it.
        If MOptionsSource.GrpInfo.FilterOptions.Ver3D OrElse _
            MOptionsSource.GrpInfo.FilterOptions.VerLeyenda OrElse _
            MOptionsSource.GrpInfo.FilterOptions.VerResultados OrElse _
            (Length(MOptionsSource.GrpInfo.FilterOptions.CamposEntidad) > 0 AndAlso _
                Length(MOptionsSource.GrpInfo.FilterOptions.ValorCamposEntidad) > 0) Then

            ToolTipText = ToolTipText + "Opciones: " + vbCrLf
            If MOptionsSource.GrpInfo.FilterOptions.Ver3D Then
                ToolTipText = ToolTipText + "         - Ver en 3D." + vbCrLf
            End If

            If MOptionsSource.GrpInfo.FilterOptions.VerLeyenda Then
                ToolTipText = ToolTipText + "         - Ver Leyenda." + vbCrLf
            End If

            If MOptionsSource.GrpInfo.FilterOptions.VerResultados Then
                ToolTipText = ToolTipText + "         - Ver Panel Resultados." + vbCrLf
            End If
        End If

        'mostramos el filtro por Campo Entidad
        If Length(MOptionsSource.GrpInfo.ValorCampoFiltro1) > 0 Then
            ' This block uses CampoFiltro1 and ValorCampoFiltro1 from the settings, not the
            ' CamposEntidad values tested above.
            ToolTipText = ToolTipText + "Filtro: " + vbCrLf
            ToolTipText = ToolTipText + "         -Campo: " + MOptionsSource.GrpInfo.CampoFiltro1 + vbCrLf
            ToolTipText = ToolTipText + "         -Valor: " + MOptionsSource.GrpInfo.ValorCampoFiltro1
        End If

        ' The text is set on the inner chart, not on this control.
        Me.CtrlGrafico1.CtrlGraphic.ChartGraphic.ToolTip = ToolTipText

    End Sub

#End Region

#Region "Procedimientos Privados"

    ''' <summary>
    ''' The result of AbrirForm is ignored here; a delete still reaches the container through the
    ''' BorrarControl event.
    ''' </summary>
    Public Sub CtrlMgrGraphic_MouseUp(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.MouseEventArgs) Handles CtrlGrafico1.CtrlMgrGraphic_MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If MEstadoDiseño Then
                AbrirForm()
            End If
        End If
    End Sub

#End Region

#Region "SizeChanged"
    ''' <summary>
    ''' After a resize the chart is redrawn, its data source refreshed and its layout recomputed, in
    ''' that order.
    ''' </summary>
    Private Sub CtrlMgrGraphic_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Me.CtrlGrafico1.CtrlGraphic.ChartGraphic.Refresh()
        Me.CtrlGrafico1.CtrlGraphic.ChartGraphic.DataSourceRefresh()
        Me.CtrlGrafico1.CtrlGraphic.ChartGraphic.UpdateLayout()
    End Sub
#End Region

End Class
