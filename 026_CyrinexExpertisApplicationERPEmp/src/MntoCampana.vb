' A maintenance form for campaign records, built on the engine's simple maintenance base. It
' checks that the end date is not before the start date, and opens a notes editor for the
' observations field and for long-text activity grid cells. When navigation lands on a stored
' record, it loads that record's photo. The shared Data object holds the image size limits,
' fallback images, entity key and control position, and the mouse-move and resize handlers keep
' that position current. The activity grid gets the current date and time as defaults, and
' operator lookups are limited to salespeople.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.GlobalActionOffice.GlobalActionsOffice
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoCampana
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Dim Data As New Cyrinex.Expertis.Application.ERP.CommonClasses.DatosConfigFotoInfo
    ''' <summary>
    ''' Runs for both date boxes. A start date is required only when an end date is present, and an
    ''' empty end date always passes. For example, start 10/05 and end 05/05 shows the message and
    ''' sets e.Cancel, which keeps focus in the box.
    ''' </summary>
    Private Sub cbxFechaInicio_cbxFechaFin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxFechaInicio.Validating, cbxFechaFin.Validating
        If Length(cbxFechaFin.Value) > 0 Then
            If Length(cbxFechaInicio.Value) > 0 Then
                If cbxFechaFin.Value < cbxFechaInicio.Value Then
                    ExpertisApp.GenerateMessage("La Fecha Fin ha de ser mayor o igual que la Fecha Inicio.", _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
            Else
                ExpertisApp.GenerateMessage("La Fecha Inicio ha de tener valor.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub btnComentarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComentarios.Click
        ' Appending String.Empty turns Nothing into an empty string, so a null field and an
        ' unchanged empty result compare equal. The field is then assigned only when the edited
        ' text really differs.
        Dim _Text As String = General.AbrirFormObservaciones(txtObservaciones.Text & String.Empty, False, lblObservaciones.Text)
        If Not String.Equals(txtObservaciones.Text & String.Empty, _Text & String.Empty) Then
            txtObservaciones.Text = _Text
        End If
    End Sub
#Region " Foto "
    Private Sub MntoCampaña_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' A new or undefined record has no stored row, so there is no IDCampaña to look up an
        ' image for.
        If Me.RecordsState <> RecordsState.[New] And Me.RecordsState <> RecordsState.Undefined Then
            NavigatedImage()
        End If
    End Sub

    ''' <summary>
    ''' Caps the image at 95 by 95 and sets the entity name and IDCampaña key on Data before
    ''' LoadImage and LoadData, which read them.
    ''' </summary>
    Private Sub NavigatedImage()
        Me.Data.OriginalHeight = Me.CtrlImage1.Height
        Data.MaxHeight = 95
        Me.Data.OriginalWidth = Me.CtrlImage1.Width
        Data.MaxWidth = 95
        Dim ico As System.Drawing.Icon = ExpertisApp.GetIcon(Me.ProgramInfo.Icon, Nothing)
        ' This runs on every navigation, so the previous fallback bitmaps are disposed before two
        ' fresh ones are built from the program icon.
        If Not Me.Data.ErrorImage Is Nothing Then Me.Data.ErrorImage.Dispose()
        If Not Me.Data.InitialImage Is Nothing Then Me.Data.InitialImage.Dispose()
        Me.Data.ErrorImage = ico.ToBitmap
        Me.Data.InitialImage = ico.ToBitmap
        Me.Data.Reposicionamiento = True
        Me.CtrlImage1.DatosFotoInfo = Data
        Me.Data.DatosEntidad = New Cyrinex.Expertis.Business.General.EntidadFotoInfo

        Me.Data.DatosEntidad.Entidad = Me.EntityName
        Me.Data.DatosEntidad.Clave = Me.CurrentRow("IDCampaña")
        Me.Data.MPoint = CtrlImage1.Location
        Me.CtrlImage1.DatosFotoInfo = Data
        CtrlImage1.LoadImage()
        CtrlImage1.LoadData()

    End Sub

    Private Sub pnlCampaña_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCampaña.MouseMove
        ' Keeps the stored image position in step with the control's current location.
        Me.Data.MPoint = CtrlImage1.Location
    End Sub
#End Region

    Private Sub MntoCampaña_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Resizing can move the image control, so its location is stored again.
        Me.Data.MPoint = CtrlImage1.Location

    End Sub

    Private Sub GridCampañaActividad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCampañaActividad.GotFocus
        With Me.GridCampañaActividad
            ' These defaults are reset each time the grid gains focus, so new rows get the current
            ' date and time rather than those from when the form opened.
            .Columns("FechaLanzamiento").DefaultValue = Today
            .Columns("Fecha").DefaultValue = Today
            .Columns("Hora").DefaultValue = Format(Now, "HH:mm")
        End With
    End Sub

    Private Sub GridCampañaActividad_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GridCampañaActividad.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDOperario"
                ' In advanced search on IDOperario, only operators flagged as Vendedor are
                ' offered.
                e.Filter.Add(New BooleanFilterItem("Vendedor", True))
        End Select
    End Sub

    Private Sub GridCampañaActividad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCampañaActividad.Click
        With GridCampañaActividad
            ' Only clicks on a cell or the group-by area are handled. ColumnFromPoint can return
            ' Nothing, so its result is checked.
            Select Case .HitTest()
                Case Janus.Windows.GridEX.GridArea.Cell, Janus.Windows.GridEX.GridArea.GroupByArea
                    Dim c As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                    If Not IsNothing(c) Then
                        Select Case c.Key
                            Case "Texto", "Segmentacion"
                                ' Texto and Segmentacion open the notes editor, read-only when the
                                ' form's controls are. As with observations, the cell is written
                                ' only when its text changed.
                                Dim _Text As String = General.AbrirFormObservaciones(.Value(c.Key) & String.Empty, Me.ReadOnlyControls, c.Caption)
                                If Not String.Equals(.Value(c.Key) & String.Empty, _Text & String.Empty) Then
                                    .SetValue(c.Key, _Text)
                                End If
                        End Select
                    End If

            End Select
        End With
    End Sub
End Class
