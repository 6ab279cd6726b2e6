''' <summary>
''' The filters of a dashboard's charts: one CtrlFiltro per chart with a filter statement (GrpInfo),
''' each showing the chart's filter field and its current value. Accepting keeps the values typed
''' into each chart's ValorCampoFiltro1 and closes with OK; cancelling keeps them as they were.
''' </summary>
Public Class frmFiltrosGraficos

    Private MGrpInfo() As Business.General.GraphicInfo

    ''' <summary>The charts whose filters are shown; read back after OK with the values typed.</summary>
    Public Property GrpInfo() As Business.General.GraphicInfo()
        Get
            Return MGrpInfo
        End Get
        Set(ByVal value As Business.General.GraphicInfo())
            MGrpInfo = value
        End Set
    End Property

    Private Sub LoadFiltros()
        Me.FlowFiltros.Controls.Clear()
        If MGrpInfo Is Nothing Then Exit Sub
        For Each Info As Business.General.GraphicInfo In MGrpInfo
            Dim Ctrl As New CtrlFiltro
            Ctrl.GrpInfo = Info
            Me.FlowFiltros.Controls.Add(Ctrl)
        Next
    End Sub

    ''' <summary>
    ''' The value of a chart's filter as its box holds it, read the way the chart reads its own
    ''' filter: yes/no, a date, an entity's value, a number or an amount, a text.
    ''' </summary>
    Public Shared Function ValorFiltro(ByVal Ctrl As CtrlFiltro) As String
        Select Case Ctrl.GrpInfo.TipoCampoFiltro1
            Case Business.BusinessEnum.enumprtTipoParametro.prtLogico
                Return CStr(Ctrl.ChkFiltro.Checked)
            Case Business.BusinessEnum.enumprtTipoParametro.prtFecha
                Return CStr(Ctrl.ClbFiltro.Value)
            Case Business.BusinessEnum.enumprtTipoParametro.prtId
                Return CStr(Ctrl.AdvFiltro.Value)
            Case Business.BusinessEnum.enumprtTipoParametro.prtEntero, Business.BusinessEnum.enumprtTipoParametro.prtMoneda
                Return CStr(Ctrl.NtbFiltro.Value)
            Case Business.BusinessEnum.enumprtTipoParametro.prtTexto
                Return Ctrl.TxtFiltro.Text
        End Select
        Return Ctrl.GrpInfo.ValorCampoFiltro1
    End Function

    Private Sub frmFiltrosGraficos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFiltros()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        For Each Ctrl As CtrlFiltro In Me.FlowFiltros.Controls
            Ctrl.GrpInfo.ValorCampoFiltro1 = ValorFiltro(Ctrl)
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
