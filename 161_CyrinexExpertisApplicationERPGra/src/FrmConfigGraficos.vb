' A dialog for configuring one chart: the user picks an entity or a chart area, a statement from
' the list those drive, and a chart type, style, unit of measure and display flags. On load,
' LoadForm fills every combo and LoadData copies an existing GraphicInfo into the controls. Each
' change of entity or area rebuilds the statement list through LoadSentencias. Accept runs
' CheckData, then CheckCambios, then SaveData. The caller then reads DatosGrafico, UpdateForm and
' BorrarControl. Option Compare Text makes the string comparisons in CheckCambios
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.General
Imports Cyrinex.Expertis.Framework.Business.Membership
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class FrmConfigGraficos
    Inherits FormBase

#Region "Attributes"
    ''' <summary>
    ''' While True, entity and area changes stop reloading the statement list.
    ''' </summary>
    Private MBlnSentencias As Boolean = False
    ''' <summary>
    ''' Set by every button before it assigns DialogResult, so FormClosing skips its cancel prompt.
    ''' </summary>
    Private MBlnClosing As Boolean = False
    ''' <summary>
    ''' Nothing when a new chart is configured; the caller sets it before showing the form to edit
    ''' one, and SaveData creates it on accept if still Nothing.
    ''' </summary>
    Private MGrpInfo As GraphicInfo
    ''' <summary>
    ''' Read by the caller after an OK result to tell a delete request from a save.
    ''' </summary>
    Private MBlnBorrar As Boolean = False
    ''' <summary>
    ''' Becomes True only in CheckCambios, and only when editing; Cancel resets it.
    ''' </summary>
    Private MUpdate As Boolean = False
#End Region

#Region "Properties"
    Public Property DatosGrafico() As GraphicInfo
        Get
            Return Me.MGrpInfo
        End Get
        Set(ByVal Value As GraphicInfo)
            Me.MGrpInfo = Value
        End Set
    End Property

    Public ReadOnly Property BorrarControl() As Boolean
        Get
            Return Me.MBlnBorrar
        End Get
    End Property

    Public ReadOnly Property DescEntidad() As String
        Get
            Return Me.CmbEntidad.Text
        End Get
    End Property

    Public ReadOnly Property DescArea() As String
        Get
            Return Me.CmbArea.Text
        End Get
    End Property

    Public ReadOnly Property DescSentencia() As String
        Get
            Return Me.CmbSentencia.Text
        End Get
    End Property

    Public ReadOnly Property DescTipoG() As String
        Get
            Return Me.CmbTipoGrafico.Text
        End Get
    End Property

    Public ReadOnly Property DescEstiloG() As String
        Get
            Return Me.CmbEstiloGrafico.Text
        End Get
    End Property

    ''' <summary>
    ''' Declared without a type, so it returns Object.
    ''' </summary>
    Public ReadOnly Property DescUDMedida()
        Get
            Return Me.CmbUdMedidas.Text
        End Get
    End Property

    Public ReadOnly Property UpdateForm() As Boolean
        Get
            Return Me.MUpdate
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Areas are loaded before the statements so that CmbArea already has its data source when
    ''' LoadSentencias clears it.
    ''' </summary>
    Private Sub LoadForm()
        Me.LoadEntidades()
        Me.LoadAreas()
        Me.LoadSentencias(CType(Me.CmbEntidad.Value, String), True)
        Me.LoadTiposGraficos()
        Me.LoadEstilosGraficos()
        Me.LoadUDMedidas()
    End Sub

    Private Sub LoadEntidades()
        Me.CmbEntidad.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Graficos.GetEntitysGraphics, Nothing)
    End Sub

    Private Sub LoadAreas()
        Me.CmbArea.DataSource = EnumData.EnumView("enumTipoAreaGrafico")
    End Sub

    ''' <summary>
    ''' StrFiltro is an entity key when BlnEntidad is True and an area number otherwise. A non-empty
    ''' ProgramAlias on the graphic overrides both, and the list comes from that alias alone
    ''' whenever it yields rows.
    ''' </summary>
    Private Sub LoadSentencias(ByVal StrFiltro As String, ByVal BlnEntidad As Boolean)
        Dim BlnReloadGrid As Boolean = True
        Me.CmbSentencia.DataSource = Nothing

        If Not Me.MGrpInfo Is Nothing AndAlso [Global].Length(Me.MGrpInfo.FilterOptions.ProgramAlias) > 0 Then
            Dim dtSent As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Graficos.GetSentencias, Me.MGrpInfo.FilterOptions.ProgramAlias)
            If Not dtSent Is Nothing AndAlso dtSent.Rows.Count > 0 Then
                Me.CmbSentencia.DataSource = dtSent
                Exit Sub
            Else
                Me.CmbSentencia.DataSource = Nothing
                Me.CmbSentencia.Value = Nothing
                Me.CmbSentencia.Text = String.Empty
            End If
        End If

        ' With an empty filter, the statement combo is left without a data source.
        If Len(StrFiltro) > 0 Then
            Dim f As New Filter
            If Not BlnEntidad Then
                ' CInt throws if the area value is not numeric.
                f.Add("TipoAreaGrafico", FilterOperator.Equal, CInt(StrFiltro))
                ' Entity and area exclude each other, so choosing one clears the other. If
                ' clearing raises the other combo's ValueChanged, that nested reload runs before
                ' the new list is assigned below, so it cannot wipe it.
                Me.CmbEntidad.Value = Nothing
                Me.CmbEntidad.Text = String.Empty
            ElseIf BlnEntidad = BlnReloadGrid Then
                f.Add("Entidad", FilterOperator.Equal, StrFiltro)
                ' Area -1 marks an entity-only chart, so such charts list only statements that
                ' have no area.
                If Me.MGrpInfo Is Nothing OrElse Me.MGrpInfo.TipoAreaGrafico = -1 Then
                    f.Add(New IsNullFilterItem("TipoAreaGrafico"))
                End If
                Me.CmbArea.Value = Nothing
                Me.CmbArea.Text = String.Empty
            End If
            Dim dt As DataTable = (New Graficos).Filter(f, Nothing, Nothing)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim dtDif As DataTable = dt.Clone()
                ' Only rows with TipoRegistro 0 are offered. They are copied into a clone so the
                ' bound table keeps the source schema.
                For Each dr As DataRow In dt.Select("TipoRegistro = " & 0)
                    Dim strSent As String = CType(dr("Sentencia"), String)
                    dtDif.Rows.Add(dr.ItemArray)
                Next

                Me.CmbSentencia.DataSource = dtDif
            Else
                Me.CmbSentencia.DataSource = Nothing
            End If


            ' The selection is always cleared, even after a reload. LoadData sets it afterwards
            ' when editing.
            Me.CmbSentencia.Value = Nothing
            Me.CmbSentencia.Text = String.Empty
        End If
    End Sub

    Private Sub LoadTiposGraficos()
        Me.CmbTipoGrafico.DataSource = EnumData.EnumView("enumTipoGrafico")
        ' The default chart type is preselected; a later statement selection or LoadData may
        ' overwrite it.
        Me.CmbTipoGrafico.Value = 3
    End Sub

    Private Sub LoadEstilosGraficos()
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Graficos.GetGraphicStyles, Nothing)
        Me.CmbEstiloGrafico.DataSource = dt
        Me.CmbEstiloGrafico.Value = "ThemePark"
    End Sub

    Private Sub LoadUDMedidas()
        Me.CmbUdMedidas.DataSource = EnumData.EnumView("enumUdMedidaNums")
    End Sub

    ''' <summary>
    ''' Setting CmbEntidad or CmbArea here fires its ValueChanged, which loads the statement list
    ''' before CmbSentencia.Value is assigned.
    ''' </summary>
    Private Sub LoadData()
        If Not Me.MGrpInfo Is Nothing Then
            ' Only an existing chart can be deleted.
            Me.BtnBorrar.Enabled = True

            If [Global].Length(Me.MGrpInfo.Entidad) > 0 Then
                Me.CmbEntidad.Value = Me.MGrpInfo.Entidad
            End If

            If [Global].Length(Me.MGrpInfo.TipoAreaGrafico) > 0 AndAlso Me.MGrpInfo.TipoAreaGrafico <> -1 Then
                Me.CmbArea.Value = Me.MGrpInfo.TipoAreaGrafico
            End If

            ' Selecting the statement fires CambiarSentencia, which sets type and unit from the
            ' statement row. The next lines then restore the saved values, so this order must be
            ' kept.
            Me.CmbSentencia.Value = Me.MGrpInfo.IDGrafico
            Me.CmbTipoGrafico.Value = Me.MGrpInfo.TipoGrafico
            Me.CmbEstiloGrafico.Value = Me.MGrpInfo.EstiloGrafico
            Me.CmbUdMedidas.Value = Me.MGrpInfo.UDMedida

            Me.ChkVer3D.Checked = Me.MGrpInfo.FilterOptions.Ver3D
            Me.ChkVerResultados.Checked = Me.MGrpInfo.FilterOptions.VerResultados
            Me.ChkLeyenda.Checked = Me.MGrpInfo.FilterOptions.VerLeyenda
        End If
    End Sub

    ''' <summary>
    ''' Validates the controls in a fixed order and reports only the first missing value. When both
    ''' entity and area are empty, the message names the entity.
    ''' </summary>
    Private Function CheckData() As Boolean
        If [Global].Length(Me.CmbEntidad.Value) = 0 AndAlso [Global].Length(Me.CmbArea.Value) = 0 Then
            If [Global].Length(Me.CmbEntidad.Value) = 0 Then
                ExpertisApp.GenerateMessage("La Entidad es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            If [Global].Length(Me.CmbArea.Value) = 0 Then
                ExpertisApp.GenerateMessage("El Área es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If
        If [Global].Length(Me.CmbSentencia.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Sentencia es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf [Global].Length(Me.CmbTipoGrafico.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Tipo de Gráfico es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf [Global].Length(Me.CmbEstiloGrafico.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Estilo de Gráfico es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf [Global].Length(Me.CmbUdMedidas.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Unidad de Medida del Gráfico es un dato Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Must run before SaveData, because it compares the controls against the values still held in
    ''' MGrpInfo. It only ever raises MUpdate, so a new chart leaves it False.
    ''' </summary>
    Private Sub CheckCambios()
        If Not Me.MGrpInfo Is Nothing Then
            If Me.MGrpInfo.Entidad <> Me.CmbEntidad.Value Then
                Me.MUpdate = True
            End If
            ' A stored area of -1 with an empty area combo counts as unchanged.
            If Not (Me.MGrpInfo.TipoAreaGrafico = -1 AndAlso [Global].Length(Me.CmbArea.Value) = 0) AndAlso Me.MGrpInfo.TipoAreaGrafico <> Me.CmbArea.Value Then
                Me.MUpdate = True
            End If
            If Me.MGrpInfo.IDGrafico <> Me.CmbSentencia.Value Then
                Me.MUpdate = True
            End If
            If Me.MGrpInfo.TipoGrafico <> Me.CmbTipoGrafico.Value Then
                Me.MUpdate = True
            End If
            If Me.MGrpInfo.EstiloGrafico <> Me.CmbEstiloGrafico.Value Then
                Me.MUpdate = True
            End If
            If Me.MGrpInfo.UDMedida <> Me.CmbUdMedidas.Value Then
                Me.MUpdate = True
            End If
            If Me.MGrpInfo.FilterOptions.Ver3D <> Me.ChkVer3D.Checked Then Me.MUpdate = True
            If Me.MGrpInfo.FilterOptions.VerLeyenda <> Me.ChkLeyenda.Checked Then Me.MUpdate = True
            If Me.MGrpInfo.FilterOptions.VerResultados <> Me.ChkVerResultados.Checked Then Me.MUpdate = True

        End If

    End Sub

    ''' <summary>
    ''' Writes the controls into MGrpInfo; CheckData must have passed, since the statement value is
    ''' converted to Integer. Example: entity chosen with no area stores the entity and area -1.
    ''' Area 5 with no entity stores area 5 and an empty entity. If both are set, neither block runs
    ''' and the stored entity and area stay as they were.
    ''' </summary>
    Private Sub SaveData()
        If Me.MGrpInfo Is Nothing Then
            Me.MGrpInfo = New GraphicInfo(CType(Me.CmbSentencia.Value, Integer), False)
        End If

        If [Global].Length(Me.CmbEntidad.Value) > 0 AndAlso [Global].Length(Me.CmbArea.Value) = 0 Then
            Me.MGrpInfo.Entidad = Me.CmbEntidad.Value
            Me.MGrpInfo.TipoAreaGrafico = -1
        ElseIf [Global].Length(Me.CmbEntidad.Value) = 0 Then
            Me.MGrpInfo.Entidad = String.Empty
        End If

        If [Global].Length(Me.CmbEntidad.Value) = 0 AndAlso [Global].Length(Me.CmbArea.Value) > 0 Then
            If Me.CmbArea.Value <> -1 Then
                Me.MGrpInfo.TipoAreaGrafico = CType(Me.CmbArea.Value, Integer)
                Me.MGrpInfo.Entidad = String.Empty
            End If
        End If

        ' The statement text is taken from the row bound to the combo, so the data source must
        ' still be the table LoadSentencias assigned.
        Dim dt As DataTable = CType(Me.CmbSentencia.DataSource, DataTable)
        Dim DR() As DataRow
        DR = dt.Select("IDGrafico = " & Me.CmbSentencia.Value)

        If DR.Length > 0 Then
            Me.MGrpInfo.Sentencia = CType(DR(0)("Sentencia"), String)
        End If

        Me.MGrpInfo.IDGrafico = CType(Me.CmbSentencia.Value, Integer)
        Me.MGrpInfo.IDGrafico = CType(Me.CmbSentencia.Value, Integer)
        Me.MGrpInfo.TipoGrafico = CType(Me.CmbTipoGrafico.Value, enumTipoGrafico)
        Me.MGrpInfo.EstiloGrafico = CType(Me.CmbEstiloGrafico.Value, String)
        Me.MGrpInfo.UDMedida = CType(Me.CmbUdMedidas.Value, Integer)
        ' The description is the statement's display text, not its id.
        Me.MGrpInfo.Descripcion = Me.CmbSentencia.Text

        Me.MGrpInfo.FilterOptions.Ver3D = Me.ChkVer3D.Checked
        Me.MGrpInfo.FilterOptions.VerResultados = Me.ChkVerResultados.Checked
        Me.MGrpInfo.FilterOptions.VerLeyenda = Me.ChkLeyenda.Checked
    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Closing without going through a button, for example with the window's close box, asks for
    ''' confirmation. No keeps the form open; Yes closes it with Cancel.
    ''' </summary>
    Private Sub FrmConfigGraficos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not Me.MBlnClosing Then
            If ExpertisApp.GenerateMessage("¿Desea Cancelar la configuración actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub FrmConfigGraficos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadForm()
        Me.LoadData()
    End Sub

    Private Sub CmbEntidad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEntidad.ValueChanged
        If Not MBlnSentencias Then
            Me.LoadSentencias(CType(Me.CmbEntidad.Value, String), True)
        End If
    End Sub

    Private Sub CmbArea_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbArea.ValueChanged
        If Not MBlnSentencias Then
            Me.LoadSentencias(CType(Me.CmbArea.Value, String), False)
        End If
    End Sub

    Private Sub CmbSentencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSentencia.ValueChanged
        CambiarSentencia()
    End Sub
    ''' <summary>
    ''' Applies the chart type and unit of measure stored on the selected statement row. This only
    ''' happens while an entity or area is chosen and the id is found in the current list.
    ''' </summary>
    Private Sub CambiarSentencia()
        If [Global].Length(Me.CmbEntidad.Value) > 0 OrElse [Global].Length(Me.CmbArea.Value) > 0 Then
            If [Global].Length(Me.CmbSentencia.Value) > 0 Then
                Dim dt As DataTable = CType(Me.CmbSentencia.DataSource, DataTable)
                Dim DR() As DataRow
                DR = dt.Select("IDGrafico = " & Me.CmbSentencia.Value)

                If DR.Length > 0 Then
                    Me.CmbTipoGrafico.Value = CInt(DR(0)("TipoGrafico"))
                    Me.CmbUdMedidas.Value = CInt(DR(0)("UdMedidaNums"))
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' On failed validation the form stays open, and neither MBlnClosing nor DialogResult changes.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Me.CheckData Then
            Me.CheckCambios()

            Me.SaveData()

            Me.MBlnClosing = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.MBlnClosing = True
        ' Discards any change flag so the caller sees no update.
        Me.MUpdate = False
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Returns OK without calling SaveData, so DatosGrafico is unchanged; the caller must check
    ''' BorrarControl first.
    ''' </summary>
    Private Sub BtnBorrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBorrar.Click
        If ExpertisApp.GenerateMessage("¿Desea Borrar el Control Actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.MBlnBorrar = True
            Me.MBlnClosing = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

End Class
