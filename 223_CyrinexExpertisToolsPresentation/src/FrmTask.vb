' Shows today's published calendar appointments as a timed, paged display with configurable
' header, footer and background images. On Load, LoadData queries the rows and renders the first
' page into PnlCitas. Only when rows exist do LoadOptions and then LoadFormats apply images, fonts
' and colours from the StActions options, and LoadFormats has the final say on header and footer
' visibility. TimerPages re-enters LoadData to show the next page, using IntPos to remember where
' the previous page stopped. TimerPrincipal closes the form once the Time interval passes, and the
' options must be set through InfoActions before the form loads because all three methods read
' them.
Imports Cyrinex.Expertis.Engine

Public Class FrmTask

    ''' <summary>
    ''' Display settings read by every load method and handed to each appointment control; it holds
    ''' a default instance until InfoActions replaces it.
    ''' </summary>
    Private MStOptions As New StActions
    ''' <summary>
    ''' Cached query result; LoadData queries again only when this is Nothing or empty, so later
    ''' pages reuse the same rows.
    ''' </summary>
    Private MDtData As DataTable
    ''' <summary>
    ''' Index of the first row of the next page; it is reset to 0 after the last page so paging
    ''' wraps around.
    ''' </summary>
    Private IntPos As Integer = 0
#Region "Propiedades"
    ''' <summary>
    ''' Takes seconds: a value of 30 gives an auto-close interval of 30000 ms.
    ''' </summary>
    Public WriteOnly Property Time() As Integer
        Set(ByVal value As Integer)
            Me.TimerPrincipal.Interval = value * 1000
        End Set
    End Property
    Public WriteOnly Property InfoActions() As StActions
        Set(ByVal value As StActions)
            Me.MStOptions = value
        End Set
    End Property
    ''' <summary>
    ''' True keeps the form open by stopping the auto-close timer; False starts it.
    ''' </summary>
    Public WriteOnly Property ModoVistaPrevia() As Boolean
        Set(ByVal value As Boolean)
            Me.TimerPrincipal.Enabled = Not value
        End Set
    End Property
#End Region

#Region "Funcionalidad"
    ''' <summary>
    ''' Loads each configured image file into its header, banner, footer or content control and
    ''' applies its layout mode from the options. A banner with no path is hidden, while the header
    ''' and footer panels are left for LoadFormats to settle. It also sets the page interval from
    ''' seconds (TimePages 10 gives 10000 ms), after LoadData may already have enabled TimerPages
    ''' during Load.
    ''' </summary>
    Private Function LoadOptions(Optional ByVal LoadOptionsFile As Boolean = True)
        Dim Fs As System.IO.FileStream
        Dim Str() As Byte
        Dim Ms As System.IO.MemoryStream
        If Length(Me.MStOptions.ImgSrcBannerWelcome) > 0 Then
            Me.PicBannerWelcome.SuspendLayout()
            Me.PicBannerWelcome.Visible = True
            ' The file is copied into a MemoryStream and closed before decoding, so the image
            ' reads from memory rather than from the open file.
            Fs = New System.IO.FileStream(Me.MStOptions.ImgSrcBannerWelcome, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' ReDim with the file length allocates Length + 1 bytes; the read fills the first
            ' Length of them.
            ReDim Str(Fs.Length)
            Fs.Read(Str, 0, Fs.Length)
            Ms = New System.IO.MemoryStream(Str)
            Fs.Close()

            Me.PicBannerWelcome.Image = Image.FromStream(Ms)
            ' The stored integer mode is cast straight to PictureBoxSizeMode, so option values
            ' must match that enumeration.
            Me.PicBannerWelcome.SizeMode = CType(Me.MStOptions.ImgSrcBannerWelcomeMode, System.Windows.Forms.PictureBoxSizeMode)
            Me.PicBannerWelcome.ResumeLayout()
        Else
            Me.PicBannerWelcome.Visible = False
        End If
        If Length(Me.MStOptions.ImgSrcCabecera) > 0 Then
            Me.PnlWelcome.Visible = True
            Fs = New System.IO.FileStream(Me.MStOptions.ImgSrcCabecera, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ReDim Str(Fs.Length)
            Fs.Read(Str, 0, Fs.Length)
            Ms = New System.IO.MemoryStream(Str)
            Fs.Close()

            Me.PnlWelcome.BackgroundImage = Image.FromStream(Ms)
            Me.PnlWelcome.BackgroundImageLayout = CType(Me.MStOptions.ImgSrcCabeceraMode, System.Windows.Forms.ImageLayout)
        Else
            Me.PnlWelcome.Visible = False
        End If

        If Length(Me.MStOptions.ImgSrcBannerPie) > 0 Then
            Me.PicBannerPie.SuspendLayout()
            Me.PicBannerPie.Visible = True
            Fs = New System.IO.FileStream(Me.MStOptions.ImgSrcBannerPie, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ReDim Str(Fs.Length)
            Fs.Read(Str, 0, Fs.Length)
            Ms = New System.IO.MemoryStream(Str)
            Fs.Close()

            Me.PicBannerPie.Image = Image.FromStream(Ms)
            Me.PicBannerPie.SizeMode = CType(Me.MStOptions.ImgSrcBannerPieMode, System.Windows.Forms.PictureBoxSizeMode)
            Me.PicBannerPie.ResumeLayout()
        Else
            Me.PicBannerPie.Visible = False
        End If
        If Length(Me.MStOptions.ImgSrcPie) > 0 Then
            Me.PnlPie.suspendlayout()
            Me.PnlPie.Visible = True
            Fs = New System.IO.FileStream(Me.MStOptions.ImgSrcPie, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ReDim Str(Fs.Length)
            Fs.Read(Str, 0, Fs.Length)
            Ms = New System.IO.MemoryStream(Str)
            Fs.Close()

            Me.PnlPie.BackgroundImage = Image.FromStream(Ms)
            Me.PnlPie.BackgroundImageLayout = CType(Me.MStOptions.ImgSrcPieMode, System.Windows.Forms.ImageLayout)
            Me.PnlPie.ResumeLayout()
        End If
        If Length(Me.MStOptions.ImgSrcCont) > 0 Then
            Me.PnlCitas.SuspendLayout()
            Fs = New System.IO.FileStream(Me.MStOptions.ImgSrcCont, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ReDim Str(Fs.Length)
            Fs.Read(Str, 0, Fs.Length)
            Ms = New System.IO.MemoryStream(Str)
            Fs.Close()

            Me.PnlCitas.BackgroundImage = Image.FromStream(Ms)
            Me.PnlCitas.BackgroundImageLayout = CType(Me.MStOptions.ImgSrcContMode, System.Windows.Forms.ImageLayout)
            Me.PnlCitas.ResumeLayout()
        End If
        Me.TimerPages.Interval = Me.MStOptions.TimePages * 1000

    End Function
    ''' <summary>
    ''' Applies fonts, colours and text to the title and footer labels and decides the final
    ''' visibility of their panels. It runs after LoadOptions so it can see which images were
    ''' configured. A panel stays visible if it has either text or an image: for example, an empty
    ''' Title with a header image path keeps PnlWelcome shown with blank labels.
    ''' </summary>
    Private Sub LoadFormats()
        Dim fTitle As Font
        Dim fFoot As Font
        If Length(Me.MStOptions.Title) > 0 Then
            fTitle = General.GetFont(Me.MStOptions.FontTitleBold, Me.MStOptions.FontTitleItalic, _
                        Me.MStOptions.FontTitleUnderLine, Me.MStOptions.FontTitleStrikeout, _
                        Me.MStOptions.FontTitleName, Me.MStOptions.FontTitleSize)
            Me.PnlWelcome.suspendlayout()
            Me.LblWelcome.SuspendLayout()
            Me.LblFecha.SuspendLayout()
            Me.LblWelcome.Font = fTitle
            Me.LblWelcome.ForeColor = Color.FromArgb(Me.MStOptions.TitleColor)
            Me.LblWelcome.Text = Me.MStOptions.Title
            Me.LblWelcome.TextAlign = Me.MStOptions.TitlePosition
            Me.LblFecha.Font = fTitle
            Me.LblFecha.ForeColor = Color.FromArgb(Me.MStOptions.TitleColor)
            Me.LblFecha.Text = Today.ToShortDateString
            Me.LblFecha.TextAlign = Me.MStOptions.TitlePosition
            ' Solid back colours are applied only when there is no header image, so a configured
            ' image is not covered by the labels.
            If Length(Me.MStOptions.ImgSrcCabecera) = 0 Then
                Me.LblWelcome.BackColor = Color.FromArgb(Me.MStOptions.TitleBackColor)
                Me.LblFecha.BackColor = Color.FromArgb(Me.MStOptions.TitleBackColor)
            End If
            Me.LblFecha.Text = Today.Date.ToShortDateString
            If Me.PnlWelcome.Visible = False Then
                Me.PnlWelcome.Visible = True
            End If

            Me.LblWelcome.ResumeLayout()
            Me.LblFecha.ResumeLayout()
            Me.PnlWelcome.ResumeLayout()
        Else
            Me.LblWelcome.Text = String.Empty
            Me.LblFecha.Text = String.Empty
            If Length(Me.MStOptions.ImgSrcCabecera) = 0 Then
                Me.PnlWelcome.Visible = False
            End If


        End If

        If Length(Me.MStOptions.Pie) > 0 Then
            fFoot = General.GetFont(Me.MStOptions.FontPieBold, Me.MStOptions.FontPieItalic, _
                        Me.MStOptions.FontPieUnderLine, Me.MStOptions.FontPieStrikeout, _
                        Me.MStOptions.FontPieName, Me.MStOptions.FontPieSize)
            Me.PnlPie.suspendlayout()
            Me.LblPie.SuspendLayout()
            Me.LblPie.Font = fFoot
            Me.LblPie.ForeColor = Color.FromArgb(Me.MStOptions.PieColor)
            Me.LblPie.Text = Me.MStOptions.Pie
            Me.LblPie.TextAlign = Me.MStOptions.PiePosition
            If Length(Me.MStOptions.ImgSrcPie) = 0 Then
                Me.LblPie.BackColor = Color.FromArgb(Me.MStOptions.PieBackColor)
            End If
            If Me.PnlPie.Visible = False Then
                Me.PnlPie.Visible = True
            End If

            Me.LblPie.ResumeLayout()
            Me.PnlPie.ResumeLayout()
        Else
            Me.LblPie.Text = String.Empty
            If Length(Me.MStOptions.ImgSrcPie) = 0 Then
                Me.PnlPie.Visible = False
            End If


        End If
        ' A zero ContBackColor is treated as unset and a content image takes precedence, so the
        ' panel colour changes only when both conditions hold.
        If Length(Me.MStOptions.ImgSrcCont) = 0 AndAlso Me.MStOptions.ContBackColor <> 0 Then
            Me.PnlCitas.BackColor = System.Drawing.Color.FromArgb(Me.MStOptions.ContBackColor)
        End If
    End Sub

    ''' <summary>
    ''' Renders one page of appointments into PnlCitas and returns True, or shows the
    ''' no-appointments view and returns False. Rows come from the view filtered to today's
    ''' published entries and, when FilterFromNow is set, to entries whose end is not yet past.
    ''' </summary>
    Private Function LoadData() As Boolean
        If Me.MDtData Is Nothing OrElse Me.MDtData.Rows.Count = 0 Then
            Dim f As New Filter
            If Me.MStOptions.FilterFromNow Then
                f.Add("FechaCalendarioFin", FilterOperator.GreaterThanOrEqual, Now)
            End If
            f.Add(New DateFilterItem("Fecha", Today.Date))
            f.Add("Publicar", FilterOperator.Equal, True)
            Me.MDtData = New BE.DataEngine().Filter("vFrmCalendarioRecurso", f, Nothing, "Hora", False, False)
        End If
        Dim dr As DataRow
        If Not Me.MDtData Is Nothing AndAlso Me.MDtData.Rows.Count > 0 Then
            Me.PnlCitas.SuspendLayout()
            ' Controls are copied out before Clear because Clear only removes them; each old
            ' control and its background image are then disposed explicitly.
            Dim oldCtls(Me.PnlCitas.Controls.Count - 1) As Control
            Me.PnlCitas.Controls.CopyTo(oldCtls, 0)
            Me.PnlCitas.Controls.Clear()
            For Each oldCtl As Control In oldCtls
                If oldCtl.BackgroundImage IsNot Nothing Then oldCtl.BackgroundImage.Dispose()
                oldCtl.Dispose()
            Next
            ' Paging trace with 7 rows and NumberOfMeetings 3: the first call adds rows 0 to 2 and
            ' stops at i = 3, storing IntPos = 3. The next tick shows rows 3 to 5 and stores 6.
            ' The third shows row 6, finishes the loop and resets IntPos to 0, so the fourth
            ' starts again at row 0.
            For i As Integer = IntPos To MDtData.Rows.Count - 1
                dr = Me.MDtData.Rows(i)
                If Me.PnlCitas.Controls.Count < Me.MStOptions.NumberOfMeetings Then
                    Dim ctl As New CtrlCita
                    ctl.SuspendLayout()
                    ' The public company and text columns win over the internal ones when
                    ' non-empty; Nz turns a missing value into an empty string.
                    Dim strSala As String = Nz(IIf(Length(dr("DescEmpresaPublica")) > 0, dr("DescEmpresaPublica"), dr("DescEmpresa")), String.Empty)
                    Dim strDescripcion As String = Nz(IIf(Length(dr("TextoPublico")) > 0, dr("TextoPublico"), dr("Texto")), String.Empty)
                    ' The end time is the start plus Duracion hours, so Hora 10:00 with Duracion
                    ' 1.5 gives 11:30.
                    Dim Tarea As New StCita(CType(dr("Hora"), Date), CType(dr("Hora"), Date).AddHours(CType(dr("Duracion"), Double)), dr("DescRecurso"), strSala, strDescripcion)
                    ctl.Citas = Tarea
                    ctl.Options = Me.MStOptions

                    ' The count before the add decides the style. Count 0 gives 0.5, which has a
                    ' fraction, so the Par settings apply; count 1 gives 1.0, so Impar applies.
                    ' The first, third and fifth controls therefore share the Par look.
                    Dim tas As Double = (Me.PnlCitas.Controls.Count + 1) / 2
                    If tas - Math.Floor(tas) <> 0 Then
                        ' An image replaces the solid colour; the four labels are coloured only
                        ' when no image path is set.
                        If Length(Me.MStOptions.TaskParImage) > 0 Then
                            Dim Fs As System.IO.FileStream
                            Dim Str() As Byte
                            Dim Ms As System.IO.MemoryStream
                            Fs = New System.IO.FileStream(Me.MStOptions.TaskParImage, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                            ReDim Str(Fs.Length)
                            Fs.Read(Str, 0, Fs.Length)
                            Ms = New System.IO.MemoryStream(Str)
                            Fs.Close()

                            ctl.BackgroundImage = Image.FromStream(Ms)
                            ctl.BackgroundImageLayout = CType(Me.MStOptions.TaskParImageMode, System.Windows.Forms.ImageLayout)
                        Else
                            ctl.LblHorario.BackColor = Color.FromArgb(Me.MStOptions.TaskParColor)
                            ctl.LblSala.BackColor = Color.FromArgb(Me.MStOptions.TaskParColor)
                            ctl.LblCliente.BackColor = Color.FromArgb(Me.MStOptions.TaskParColor)
                            ctl.LblObservaciones.BackColor = Color.FromArgb(Me.MStOptions.TaskParColor)
                        End If
                    Else


                        If Length(Me.MStOptions.TaskImparImage) > 0 Then
                            Dim Fs As System.IO.FileStream
                            Dim Str() As Byte
                            Dim Ms As System.IO.MemoryStream

                            Fs = New System.IO.FileStream(Me.MStOptions.TaskImparImage, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                            ReDim Str(Fs.Length)
                            Fs.Read(Str, 0, Fs.Length)
                            Ms = New System.IO.MemoryStream(Str)
                            Fs.Close()

                            ctl.BackgroundImage = Image.FromStream(Ms)
                            ctl.BackgroundImageLayout = CType(Me.MStOptions.TaskImparImageMode, System.Windows.Forms.ImageLayout)
                        Else
                            ctl.LblHorario.BackColor = Color.FromArgb(Me.MStOptions.TaskImparColor)
                            ctl.LblSala.BackColor = Color.FromArgb(Me.MStOptions.TaskImparColor)
                            ctl.LblCliente.BackColor = Color.FromArgb(Me.MStOptions.TaskImparColor)
                            ctl.LblObservaciones.BackColor = Color.FromArgb(Me.MStOptions.TaskImparColor)
                        End If
                    End If

                    Me.PnlCitas.Controls.Add(ctl)
                    ctl.ResumeLayout(False)
                    ' Docking each new control Top and bringing it to the front stacks the
                    ' controls in row order from top to bottom, since front-most Top-docked
                    ' controls are laid out last, below the others.
                    DirectCast(Me.PnlCitas.Controls.Item(Me.PnlCitas.Controls.Count - 1), CtrlCita).Dock = DockStyle.Top
                    DirectCast(Me.PnlCitas.Controls.Item(Me.PnlCitas.Controls.Count - 1), CtrlCita).BringToFront()
                Else
                    ' The page is full, so this row is remembered as the start of the next page
                    ' and page rotation is switched on.
                    Me.IntPos = i
                    Me.TimerPages.Enabled = True
                    Me.PnlCitas.ResumeLayout()
                    Return True
                End If
            Next
            Me.PnlCitas.ResumeLayout()
            ' The loop ran out of rows, so the next call starts again at the first row.
            Me.IntPos = 0
            Return True
        Else
            ' Undocks the normal layout so the no-appointments image or label can fill the form on
            ' its own.
            Me.SuspendLayout()
            Me.PnlCitas.Dock = DockStyle.None
            Me.PnlWelcome.Dock = DockStyle.None
            Me.PicBannerWelcome.Dock = DockStyle.None
            Me.PnlPie.Dock = DockStyle.None
            Me.PicBannerPie.Dock = DockStyle.None
            If Length(Me.MStOptions.ImgNoTask) > 0 Then
                Dim Fs As System.IO.FileStream
                Dim Str() As Byte
                Dim Ms As System.IO.MemoryStream
                Fs = New System.IO.FileStream(Me.MStOptions.ImgNoTask, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ReDim Str(Fs.Length)
                Fs.Read(Str, 0, Fs.Length)
                Ms = New System.IO.MemoryStream(Str)
                Fs.Close()

                Me.ImgNoCitas.BackgroundImage = Image.FromStream(Ms)
                Me.ImgNoCitas.BackgroundImageLayout = CType(Me.MStOptions.ImgNoTaskMode, System.Windows.Forms.ImageLayout)
                Me.ImgNoCitas.Visible = True

                Me.ImgNoCitas.BringToFront()
                Me.ImgNoCitas.Dock = DockStyle.Fill
            Else
                Me.LblNoCitas.Visible = True
                Me.LblNoCitas.BringToFront()
                Me.LblNoCitas.Dock = DockStyle.Fill
            End If
            ' The label gets the title font enlarged by 20 points, even when the image is shown
            ' instead.
            Dim fFont As New Font(Me.MStOptions.FontTitleName, Me.MStOptions.FontTitleSize + 20)
            Me.LblNoCitas.Font = fFont
            Me.LblNoCitas.ForeColor = Color.Black
            Me.ResumeLayout()
            ' False tells Load to skip LoadOptions and LoadFormats, so no banners, title or footer
            ' formatting are applied.
            Return False
        End If

    End Function
#End Region

#Region "Eventos"
    ''' <summary>
    ''' LoadData must run first, because its result decides whether the option and format methods
    ''' run at all.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.LoadData() Then
            Me.LoadOptions()
            Me.LoadFormats()
        End If
    End Sub

    ''' <summary>
    ''' This timer is enabled only by LoadData after a page fills, so each tick shows the next page
    ''' from the cached rows.
    ''' </summary>
    Private Sub TimerPages_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerPages.Tick
        Me.LoadData()
    End Sub

    Private Sub TimerPrincipal_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPrincipal.Tick
        ' Stopping the timer first keeps another tick from calling Close again while the form is
        ' closing.
        Me.TimerPrincipal.Enabled = False
        Me.Close()
    End Sub
#End Region

End Class
