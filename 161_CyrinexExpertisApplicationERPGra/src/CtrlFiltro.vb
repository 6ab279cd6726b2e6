''' <summary>
''' A user control that shows one filter parameter of the GraphicInfo held in GrpInfo and lets the
''' user edit its value. When the control loads, LoadData copies the description into the frame
''' caption and the filter field name into the label. It then uses TipoCampoFiltro1 to fill one
''' editor with ValorCampoFiltro1, and it clears and hides the other editors. GrpInfo must be
''' assigned before the control loads, because LoadData reads it without a Nothing check.
''' </summary>
Public Class CtrlFiltro

#Region "Declaraciones"
    ''' <summary>
    ''' LoadData reads this only once, when the control loads, so assigning GrpInfo later does not
    ''' refresh the editors.
    ''' </summary>
    Private MGrpInfo As Cyrinex.Expertis.Business.General.GraphicInfo
#End Region

#Region "Propiedades"
    Public Property GrpInfo() As Cyrinex.Expertis.Business.General.GraphicInfo
        Get
            Return MGrpInfo
        End Get
        Set(ByVal value As Cyrinex.Expertis.Business.General.GraphicInfo)
            MGrpInfo = value
        End Set
    End Property
#End Region

#Region "Funcionalidad"

    ''' <summary>
    ''' Every branch resets the unused editors as well as hiding them, so no value left over from
    ''' another parameter type stays in a hidden editor. A type that no Case matches leaves all
    ''' editors as they are.
    ''' </summary>
    Private Sub LoadData()
        Me.FrmFiltro.Text = Me.MGrpInfo.Descripcion
        Me.LblCampo.Text = Me.MGrpInfo.CampoFiltro1
        Select Case Me.MGrpInfo.TipoCampoFiltro1
            Case Business.BusinessEnum.enumprtTipoParametro.prtLogico
                ' Only Checked is set here, and ChkFiltro's visibility is left at whatever state
                ' it already has. The conversion follows VB rules, so a stored value that cannot
                ' be converted to Boolean throws.
                Me.ChkFiltro.Checked = CType(Me.MGrpInfo.ValorCampoFiltro1, Boolean)
                Me.ClbFiltro.Value = Nothing : Me.ClbFiltro.TextBox.Text = String.Empty : Me.ClbFiltro.Visible = False
                Me.TxtFiltro.Text = String.Empty : Me.TxtFiltro.Visible = False
                Me.AdvFiltro.Value = Nothing : Me.AdvFiltro.Text = String.Empty : Me.AdvFiltro.EntityName = String.Empty : Me.AdvFiltro.SecondaryDataFields = String.Empty : Me.AdvFiltro.Visible = False
                Me.NtbFiltro.Value = Nothing : Me.NtbFiltro.Visible = False
            Case Business.BusinessEnum.enumprtTipoParametro.prtFecha
                Me.ChkFiltro.Checked = False : Me.ChkFiltro.Visible = False
                Me.ClbFiltro.Value = CDate(Me.MGrpInfo.ValorCampoFiltro1) : Me.ClbFiltro.Visible = True
                Me.TxtFiltro.Text = String.Empty : Me.TxtFiltro.Visible = False
                Me.AdvFiltro.Value = Nothing : Me.AdvFiltro.Text = String.Empty : Me.AdvFiltro.EntityName = String.Empty : Me.AdvFiltro.SecondaryDataFields = String.Empty : Me.AdvFiltro.Visible = False
                Me.NtbFiltro.Value = Nothing : Me.NtbFiltro.Visible = False
            Case Business.BusinessEnum.enumprtTipoParametro.prtId
                Me.ChkFiltro.Checked = False : Me.ChkFiltro.Visible = False
                Me.ClbFiltro.Value = Nothing : Me.ClbFiltro.TextBox.Text = String.Empty : Me.ClbFiltro.Visible = False
                Me.TxtFiltro.Text = String.Empty : Me.TxtFiltro.Visible = False
                ' The identifier serves as both the value and the shown text. EntidadFiltro1
                ' chooses the entity to search, and CampoFiltro1 is passed as the secondary data
                ' field.
                Me.AdvFiltro.Value = Me.MGrpInfo.ValorCampoFiltro1 : Me.AdvFiltro.Text = Me.MGrpInfo.ValorCampoFiltro1 : Me.AdvFiltro.EntityName = Me.MGrpInfo.EntidadFiltro1 : Me.AdvFiltro.SecondaryDataFields = Me.MGrpInfo.CampoFiltro1 : Me.AdvFiltro.Visible = True
                Me.NtbFiltro.Value = Nothing : Me.NtbFiltro.Visible = False
            Case Business.BusinessEnum.enumprtTipoParametro.prtEntero, Business.BusinessEnum.enumprtTipoParametro.prtMoneda
                Me.ChkFiltro.Checked = False : Me.ChkFiltro.Visible = False
                Me.ClbFiltro.Value = Nothing : Me.ClbFiltro.TextBox.Text = String.Empty : Me.ClbFiltro.Visible = False
                Me.TxtFiltro.Text = String.Empty : Me.TxtFiltro.Visible = False
                Me.AdvFiltro.Value = Nothing : Me.AdvFiltro.Text = String.Empty : Me.AdvFiltro.EntityName = String.Empty : Me.AdvFiltro.SecondaryDataFields = String.Empty : Me.AdvFiltro.Visible = False
                ' The currency type needs a Double editor so decimals are kept, while the integer
                ' type uses Int32. The value type is set before Value is assigned.
                If Me.MGrpInfo.TipoCampoFiltro1 = Business.BusinessEnum.enumprtTipoParametro.prtMoneda Then
                    NtbFiltro.ValueType = Janus.Windows.GridEX.NumericEditValueType.Double
                Else
                    NtbFiltro.ValueType = Janus.Windows.GridEX.NumericEditValueType.Int32
                End If
                Me.NtbFiltro.Value = Me.MGrpInfo.ValorCampoFiltro1 : Me.NtbFiltro.Visible = True
            Case Business.BusinessEnum.enumprtTipoParametro.prtTexto
                Me.ChkFiltro.Checked = False : Me.ChkFiltro.Visible = False
                Me.ClbFiltro.Value = Nothing : Me.ClbFiltro.TextBox.Text = String.Empty : Me.ClbFiltro.Visible = False
                Me.TxtFiltro.Text = Me.MGrpInfo.ValorCampoFiltro1 : Me.TxtFiltro.Visible = True
                Me.AdvFiltro.Value = Nothing : Me.AdvFiltro.Text = String.Empty : Me.AdvFiltro.EntityName = String.Empty : Me.AdvFiltro.SecondaryDataFields = String.Empty : Me.AdvFiltro.Visible = False
                Me.NtbFiltro.Value = Nothing : Me.NtbFiltro.Visible = False
        End Select
    End Sub

#End Region

#Region "Propiedades"

#Region "Eventos"

#Region "Form"

    ''' <summary>
    ''' Filling the editors here, rather than in the GrpInfo setter, means GrpInfo must be set
    ''' before the control is shown.
    ''' </summary>
    Private Sub CtrlFiltro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.LoadData()
    End Sub

#End Region

#End Region

#End Region
End Class
