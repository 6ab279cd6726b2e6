Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.ControlPresencia
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoControlPresencia
    Inherits FormBase

#Region "Declaraciones"
    Protected MDtOperarios, MDtAusencias As DataTable
    Protected MIntResponse As Integer
    Protected MDescOperario As String
    Protected MBlnLoad As Boolean
    Protected MBlnChangeSel As Boolean
    Protected MBlnCancel As Boolean
    Protected ModoTecladoPass As Boolean = False
#End Region

    Protected Overridable Sub LoadInitialData()
        'Primera pantalla
        FrmListadoOperarios.Visible = False
        FrmListadoAusencias.Visible = False
        BtnCancelar.Visible = False
        TxtOperario.Text = String.Empty
        TxtMotivoAusencia.Text = String.Empty
        ClbHoraEntrada.Value = Nothing
        ClbHoraEntrada.Text = String.Empty
    End Sub

    Protected Overridable Sub LoadStyles()
        Dim FtLabels As New Font("Verdana", 18, FontStyle.Bold)
        Dim FtHora As New Font("Verdana", 22, FontStyle.Bold)
        Dim FtBotones As New Font("Verdana", 16, FontStyle.Bold)
        'Labels
        Me.LblHoraEntrada.Font = FtLabels
        Me.BtnAceptar.Font = FtLabels
        Me.BtnCancelar.Font = FtLabels
        'Controles de entrada de datos y hora
        Me.LblHora.Font = FtHora
        Me.TxtOperario.Font = FtHora
        Me.TxtMotivoAusencia.Font = FtHora
        Me.ClbHoraEntrada.Font = FtHora
        Me.BtnAusencia.Font = FtBotones
        'Tamaño Rejillas
        With Me.GrdOperarios
            .HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
            .HeaderFormatStyle.FontSize = 16
            .RowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
            .RowFormatStyle.FontSize = 16
            .RowHeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
            .RowHeaderFormatStyle.FontSize = 16
        End With
        With Me.GrdAusencias
            .HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
            .HeaderFormatStyle.FontSize = 16
            .RowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
            .RowFormatStyle.FontSize = 16
            .RowHeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
            .RowHeaderFormatStyle.FontSize = 16
        End With
    End Sub

    Protected Overridable Sub LoadOperarios()
        GrdOperarios.DataSource = Nothing
        MDtOperarios = New Operario().Filter()
        GrdOperarios.DataSource = MDtOperarios
        FrmListadoOperarios.BringToFront()
        FrmListadoOperarios.Dock = DockStyle.Fill
    End Sub

    Protected Overridable Sub LoadAusencias()
        GrdAusencias.DataSource = Nothing
        MDtAusencias = New MotivoAusencia().Filter()
        GrdAusencias.DataSource = MDtAusencias
        FrmListadoAusencias.BringToFront()
        FrmListadoAusencias.Dock = DockStyle.Fill
    End Sub

    Protected Overridable Sub AsignarOperario(ByVal IDOperario As String)
        If Not (MBlnLoad Or MBlnCancel) Then
            If Not MBlnChangeSel Then
                TxtOperario.Text = IDOperario
            End If
            MIntResponse = ExpertisApp.ExecuteTask(Of String, Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte)( _
                AddressOf Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.CheckNextParte, TxtOperario.Text)
            If Not MIntResponse = 3 Then
                BtnAusencia.Visible = True
                BtnCancelar.Visible = True
            Else
                BtnAusencia.Visible = False
            End If
        End If
    End Sub

    Protected Overridable Sub AsignarMotivo()
        If Not MBlnLoad Then
            TxtMotivoAusencia.Text = CStr(GrdAusencias.GetValue("IDMotivo"))
        End If
    End Sub

    Protected Overridable Function CheckHoraEntrada() As Boolean
        If Date.Now < ClbHoraEntrada.Value Then
            frmMessages.ShowText("LA HORA NO PUEDE SER POSTERIOR...")
            Return False
        End If
        If MIntResponse = 0 Then
            If ClbHoraEntrada.Value < _
                ExpertisApp.ExecuteTask(Of String, Date)(AddressOf Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.GetHoraUltimoParte, TxtOperario.Text) Then
                frmMessages.ShowText("LA HORA NO PUEDE SER ANTERIOR AL HORARIO DE LA ÚLTIMA SALIDA...")
                Return False
            End If
        End If
        Return True
    End Function

    Protected Overridable Sub GuardarParte()
        Dim Parte As New Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.DataParteOperario(TxtOperario.Text, CType(MIntResponse, _
                                                                                    Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte), _
                                                            TxtMotivoAusencia.Text)
        If Nz(ClbHoraEntrada.Value, Date.MinValue) <> Date.MinValue Then
            Parte.HoraEntrada = CDate(ClbHoraEntrada.Value)
        End If
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.DataParteOperario)(AddressOf Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.SaveDataParte, Parte)
    End Sub

    Protected Overridable Sub MntoControlPresencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            MBlnLoad = True
            LoadInitialData()
            LoadStyles()
            LoadOperarios()
            LoadAusencias()
            TxtOperario.Focus()
            LblHora.Text = Date.Now.ToShortTimeString
            MBlnLoad = False
        End If
    End Sub

    Protected Overridable Sub BtnListado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnListado.Click
        GrdOperarios.Row = 0
        BtnAceptar.Enabled = True
        BtnAceptar.Visible = True
        FrmListadoOperarios.Visible = True
    End Sub

    Protected Overridable Sub BtnTeclado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTeclado.Click
        Dim DlgDatos As New frmTeclado
        DlgDatos.FrmDato.Text = "Operario"
        DlgDatos.ModoHora = False
        If ModoTecladoPass Then
            DlgDatos.TxtCodigo.PasswordChar = "*"c
        End If
        If DlgDatos.ShowDialog = DialogResult.OK Then
            TxtOperario.Text = DlgDatos.Codigo
        End If
        DlgDatos.Dispose()
    End Sub

    Protected Overridable Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(TxtOperario.Text) > 0 Then
            Dim FilaOperario() As DataRow = MDtOperarios.Select("IDOperario = '" & TxtOperario.Text.Replace("'", "''") & "'")
            If FilaOperario.Length > 0 Then
                MDescOperario = CStr(FilaOperario(0)("DescOperario"))
                If (MIntResponse = 1 OrElse MIntResponse = 0) AndAlso Length(ClbHoraEntrada.Value) > 0 Then
                    If Length(TxtMotivoAusencia.Text) > 0 AndAlso Length(ClbHoraEntrada.Value) = 0 Then
                        frmMessages.ShowText("NO SE HA INTRODUCIDO UN HORA DE ENTRADA PARA EL MOTIVO DE AUSENCIA...")
                        Exit Sub
                    End If
                    If Length(TxtMotivoAusencia.Text) = 0 AndAlso Length(ClbHoraEntrada.Value) > 0 Then
                        frmMessages.ShowText("NO SE HA INTRODUCIDO UN MOTIVO DE AUSENCIA...")
                        Exit Sub
                    End If
                    If Length(ClbHoraEntrada.Value) > 0 AndAlso Not CheckHoraEntrada() Then
                        Exit Sub
                    End If
                End If

                GuardarParte()
                Select Case MIntResponse
                    Case 0, 1, 3
                        frmMessages.ShowText(MDescOperario & vbNewLine & ("\ENTRADA/"))
                    Case 2
                        frmMessages.ShowText(MDescOperario & vbNewLine & ("\SALIDA/"))
                End Select
                LoadInitialData()
            Else
                frmMessages.ShowText("EL OPERARIO INTRODUCIDO NO EXISTE...")
            End If
        Else
            frmMessages.ShowText("NO SE HA INTRODUCIDO UN OPERARIO...")
        End If
        TxtOperario.Focus()
    End Sub

    Protected Overridable Sub BtnAceptar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAceptar.KeyDown
        If e.KeyCode = Keys.Tab Then
            BtnAceptar.PerformClick()
        End If
    End Sub

    Protected Overridable Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        MBlnCancel = True
        BtnCancelar.Visible = False
        BtnAceptar.Visible = False
        BtnAusencia.Visible = False
        FrmListadoAusencias.Visible = False
        FrmListadoOperarios.Visible = False
        TxtMotivoAusencia.Visible = False
        TxtOperario.Focus()
        TxtOperario.Text = String.Empty
        TxtMotivoAusencia.Text = String.Empty
        BtnListadoAusencias.Visible = False
        BtnTecladoAusencias.Visible = False
        If GrdOperarios.Row <> 0 Then
            GrdOperarios.Row = 0
        Else
            GrdOperarios.Row = 1
        End If
        frmMessages.ShowText("OPERACIÓN CANCELADA...")
        MBlnCancel = False
    End Sub

    Protected Overridable Sub BtnAusencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAusencia.Click
        If Not FrmListadoAusencias.Visible Then
            FrmListadoAusencias.Visible = True
            FrmListadoOperarios.Visible = False
            TxtMotivoAusencia.Visible = True
            BtnListadoAusencias.Visible = True
            BtnTecladoAusencias.Visible = True
            ClbHoraEntrada.Value = Nothing
            ClbHoraEntrada.Text = String.Empty
            If MIntResponse = 0 OrElse MIntResponse = 1 Then
                FrmDetalle.Visible = True
                ClbHoraEntrada.Value = Today.Date
            Else
                FrmDetalle.Visible = False
            End If
            TxtMotivoAusencia.Focus()
        Else
            FrmListadoAusencias.Visible = False
            FrmListadoOperarios.Visible = True
            TxtMotivoAusencia.Visible = False
            TxtMotivoAusencia.Text = Nothing
            BtnListadoAusencias.Visible = False
            BtnTecladoAusencias.Visible = False
            FrmListadoOperarios.Visible = True
            ClbHoraEntrada.Value = Nothing
            ClbHoraEntrada.Text = String.Empty
            TxtOperario.Focus()
        End If
    End Sub

    Protected Overridable Sub BtnListadoAusencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnListadoAusencias.Click
        GrdAusencias.Row = 0
        BtnAceptar.Enabled = True
        BtnAceptar.Visible = True
        FrmListadoOperarios.Visible = False
        FrmListadoAusencias.Visible = True
    End Sub

    Protected Overridable Sub BtnTecladoAusencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTecladoAusencias.Click
        Dim DlgDatos As New frmTeclado
        DlgDatos.FrmDato.Text = "Motivo Ausencia"
        DlgDatos.ModoHora = False
        If DlgDatos.ShowDialog = DialogResult.OK Then
            TxtMotivoAusencia.Text = DlgDatos.Codigo
        End If
        DlgDatos.Dispose()
    End Sub

    Protected Overridable Sub BtnTecladoHoraEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTecladoHoraEntrada.Click
        Dim DlgDatos As New frmTeclado
        DlgDatos.FrmDato.Text = "Hora Entrada"
        DlgDatos.ModoHora = True
        If DlgDatos.ShowDialog = DialogResult.OK AndAlso Length(DlgDatos.Codigo) > 0 Then
            Dim DateEntrada As Date = New Date(Today.Year, Today.Month, Today.Day, _
                                    CInt(Strings.Left(DlgDatos.Codigo, 2)), CInt(Strings.Right(DlgDatos.Codigo, 2)), Today.Second)
            ClbHoraEntrada.Value = DateEntrada
        End If
        DlgDatos.Dispose()
    End Sub

    Protected Overridable Sub GrdOperarios_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdOperarios.DoubleClick
        AsignarOperario(CType(GrdOperarios.GetValue("IDOperario"), String))
    End Sub

    Protected Overridable Sub GrdOperarios_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GrdOperarios.SelectionChanged
        AsignarOperario(CType(GrdOperarios.GetValue("IDOperario"), String))
    End Sub

    Protected Overridable Sub GrdAusencias_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdAusencias.DoubleClick
        AsignarMotivo()
    End Sub

    Protected Overridable Sub GrdAusencias_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GrdAusencias.SelectionChanged
        AsignarMotivo()
    End Sub

    Protected Overridable Sub TimerHora_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHora.Tick
        LblHora.Text = Date.Now.ToShortTimeString
    End Sub

    ' A PARTIR DE AQUI PROGRAMAR COMPORTAMIENTO PRIMERA PANTALLA
    Protected Overridable Sub TxtOperario_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOperario.KeyUp
        If e.KeyCode = Keys.Return Then
            e.Handled = False
            BtnAceptar.Focus()
        End If
    End Sub

    Protected Overridable Sub TxtOperario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOperario.TextChanged
        If Not FrmListadoOperarios.Visible AndAlso Length(TxtOperario.Text) > 0 Then
            FrmListadoOperarios.Visible = True
            FrmListadoAusencias.Visible = False
            BtnAceptar.Enabled = True
            BtnAceptar.Visible = True
            BtnCancelar.Enabled = True
            BtnCancelar.Visible = True
            TxtMotivoAusencia.Visible = False
            BtnTecladoAusencias.Visible = False
            BtnListadoAusencias.Visible = False
        Else
            If Length(TxtOperario.Text) = 0 Then
                MBlnChangeSel = True
                If GrdOperarios.Row = 0 Then
                    GrdOperarios.Row = 1
                    GrdOperarios.Row = 0
                Else
                    GrdOperarios.Row = 0
                End If
                MBlnChangeSel = False
                BtnAceptar.Enabled = False
                BtnAceptar.Visible = False
                BtnCancelar.Visible = False
                BtnAusencia.Visible = False
                TxtMotivoAusencia.Visible = False
                FrmListadoOperarios.Visible = False
                FrmListadoAusencias.Visible = False
                BtnListadoAusencias.Visible = False
                BtnTecladoAusencias.Visible = False
            End If
        End If

        If Length(TxtOperario.Text) = 13 Then
            Dim FilaOperario() As DataRow = MDtOperarios.Select("TarjetaControl = '" & TxtOperario.Text.Replace("'", "''") & "'")
            If FilaOperario.Length > 0 Then
                TxtOperario.Text = CStr(FilaOperario(0)("IDOperario"))
            End If
        End If
        If Length(TxtOperario.Text) > 0 Then
            MBlnChangeSel = True
            Dim LstSource() As Janus.Windows.GridEX.GridEXRow = GrdOperarios.GetRows
            Dim N As Integer
            For N = 0 To LstSource.Length - 1
                Dim Entidad As Janus.Windows.GridEX.GridEXRow = LstSource(N)
                If Entidad.Cells("IDOperario").Value = TxtOperario.Text Then
                    If GrdOperarios.Row = 0 AndAlso Entidad.RowIndex = 0 Then
                        GrdOperarios.Row = 1
                        MBlnChangeSel = False
                        GrdOperarios.Row = 0
                    Else
                        MBlnChangeSel = False
                        GrdOperarios.Row = Entidad.RowIndex
                    End If
                    Return
                End If
            Next
        End If
    End Sub

    Protected Overridable Sub TxtMotivoAusencia_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMotivoAusencia.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            BtnAceptar.Focus()
        End If
    End Sub

    Protected Overridable Sub TxtMotivoAusencia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMotivoAusencia.TextChanged
        If Not GrdAusencias.Visible AndAlso Length(TxtMotivoAusencia.Text) > 0 Then
            FrmListadoOperarios.Visible = False
            FrmListadoAusencias.Visible = True
            BtnAceptar.Enabled = True
            BtnAceptar.Visible = True
            BtnCancelar.Enabled = True
            BtnCancelar.Visible = True
        Else
            If TxtMotivoAusencia.Visible AndAlso Length(TxtMotivoAusencia.Text) = 0 Then
                BtnAceptar.Enabled = False
            End If
        End If
        If Length(TxtMotivoAusencia.Text) > 0 Then
            Dim LstSource() As Janus.Windows.GridEX.GridEXRow = GrdAusencias.GetRows
            Dim N As Integer
            For N = 0 To LstSource.Length - 1
                Dim Entidad As Janus.Windows.GridEX.GridEXRow = LstSource(N)
                If Entidad.Cells("IDMotivo").Value = TxtMotivoAusencia.Text Then
                    GrdAusencias.Row = Entidad.RowIndex
                End If
            Next
        End If
    End Sub

End Class
