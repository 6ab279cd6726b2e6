''' <summary>
''' The timeline of the jobs of a project (MntoObras, view "Time"): one row per job of the project
''' (tbObraTrabajo) with its code and description and a bar from its start to its end date, filled
''' as far as its progress; the job given in IDTrabajo is highlighted and brought into view. The scale
''' shows days, weeks or months. Dragging a bar moves the job, dragging its right end changes its end,
''' and "Avance" sets its estimated progress: each raises UpdateTrabajo with the job's new dates and
''' progress, for the screen to put them in its data. Double-clicking a bar or "Ver Ficha" raises
''' VerFichaTrabajo; "Nuevo Trabajo" raises UpdateInsertTrabajo with the date clicked and the length of
''' the job clicked, for the screen to add a job with those dates.
''' </summary>
Public Class CtrlTimeLineObras

    Public Event UpdateTrabajo(ByVal IDTrabajo As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Avance As Double, ByVal TipoAvance As Integer)
    Public Event UpdateInsertTrabajo(ByVal IDTrabajo As Integer, ByVal FechaInicio As Date, ByVal FechaFin As Date)
    Public Event VerFichaTrabajo(ByVal IDTrabajo As Integer)

    Private Const cnTablaTrabajos As String = "tbObraTrabajo"
    Private Const cnAnchoNombres As Integer = 240
    Private Const cnAltoCabecera As Integer = 36
    Private Const cnAltoFila As Integer = 22
    Private Const cnMargenBorde As Integer = 5

    Private Enum ModoArrastre
        Ninguno
        Mover
        CambiarFin
    End Enum

    Private mintIDObra As Integer
    Private mintIDTrabajo As Integer
    Private mdtTrabajos As DataTable
    Private mdtmInicio As Date = Date.Today
    Private mdtmFin As Date = Date.Today
    Private mintPixelsDia As Integer = 24

    Private mModo As ModoArrastre = ModoArrastre.Ninguno
    Private mdrArrastre As DataRow
    Private mintXInicial As Integer
    Private mdtmInicioOriginal As Date
    Private mdtmFinOriginal As Date
    Private mdrMenu As DataRow
    Private mdtmFechaMenu As Date

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.cboEscala.Items.AddRange(New Object() {"Días", "Semanas", "Meses"})
        Me.cboEscala.SelectedIndex = 0
    End Sub

#Region " Propiedades y métodos públicos "

    Public Property IDObra() As Integer
        Get
            Return mintIDObra
        End Get
        Set(ByVal Value As Integer)
            mintIDObra = Value
        End Set
    End Property

    ''' <summary>The job highlighted and brought into view.</summary>
    Public Property IDTrabajo() As Integer
        Get
            Return mintIDTrabajo
        End Get
        Set(ByVal Value As Integer)
            mintIDTrabajo = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the jobs of the project, in date order, and draws them.
    ''' </summary>
    Public Sub LoadTimeObras()
        mdtTrabajos = New DataEngine().Filter(cnTablaTrabajos, New NumberFilterItem("IDObra", FilterOperator.Equal, mintIDObra), Nothing, "FechaInicio, CodTrabajo")
        CalcularRango()
        Redibujar()
        MostrarTrabajoActual()
    End Sub

#End Region

#Region " Datos "

    Private Shared Function Valor(ByVal dr As DataRow, ByVal strColumna As String) As Object
        If Not dr.Table.Columns.Contains(strColumna) Then Return DBNull.Value
        Return dr(strColumna)
    End Function

    Private Shared Function TieneFechas(ByVal dr As DataRow) As Boolean
        Return IsDate(Valor(dr, "FechaInicio")) AndAlso IsDate(Valor(dr, "FechaFin"))
    End Function

    ''' <summary>Estimated progress, or the calculated one when there is no estimate; 0 to 100.</summary>
    Private Shared Function Avance(ByVal dr As DataRow) As Double
        Dim valorAvance As Object = Valor(dr, "AvanceEstimado")
        If [Global].Length(valorAvance) = 0 Then valorAvance = Valor(dr, "AvanceCalculado")
        Return Math.Max(0, Math.Min(100, CDbl([Global].Nz(valorAvance, 0))))
    End Function

    ''' <summary>The dates shown: from a week before the first start to a week after the last end.</summary>
    Private Sub CalcularRango()
        Dim blnHay As Boolean = False
        If Not mdtTrabajos Is Nothing Then
            For Each dr As DataRow In mdtTrabajos.Rows
                If TieneFechas(dr) Then
                    Dim dtmIni As Date = CDate(dr("FechaInicio")).Date
                    Dim dtmFin As Date = CDate(dr("FechaFin")).Date
                    If Not blnHay OrElse dtmIni < mdtmInicio Then mdtmInicio = dtmIni
                    If Not blnHay OrElse dtmFin > mdtmFin Then mdtmFin = dtmFin
                    blnHay = True
                End If
            Next
        End If
        If Not blnHay Then
            mdtmInicio = Date.Today
            mdtmFin = Date.Today
        End If
        mdtmInicio = mdtmInicio.AddDays(-7)
        mdtmFin = mdtmFin.AddDays(7)
    End Sub

#End Region

#Region " Dibujo "

    Private Function XFecha(ByVal dtm As Date) As Integer
        Return cnAnchoNombres + CInt((dtm.Date - mdtmInicio).TotalDays) * mintPixelsDia
    End Function

    Private Function FechaX(ByVal x As Integer) As Date
        Return mdtmInicio.AddDays(Math.Floor((x - cnAnchoNombres) / mintPixelsDia))
    End Function

    ''' <summary>The bar of a job: from the start of its first day to the end of its last day.</summary>
    Private Function RectanguloBarra(ByVal fila As Integer, ByVal dr As DataRow) As Rectangle
        Dim x1 As Integer = XFecha(CDate(dr("FechaInicio")))
        Dim x2 As Integer = XFecha(CDate(dr("FechaFin"))) + mintPixelsDia
        Return New Rectangle(x1, cnAltoCabecera + fila * cnAltoFila + 4, Math.Max(x2 - x1, 3), cnAltoFila - 8)
    End Function

    Private Sub Redibujar()
        Dim intFilas As Integer = If(mdtTrabajos Is Nothing, 0, mdtTrabajos.Rows.Count)
        Dim intDias As Integer = CInt((mdtmFin - mdtmInicio).TotalDays) + 1
        Me.pnlDibujo.Size = New Size(cnAnchoNombres + intDias * mintPixelsDia + 1, cnAltoCabecera + Math.Max(intFilas, 1) * cnAltoFila + 1)
        Me.pnlDibujo.Invalidate()
    End Sub

    Private Sub MostrarTrabajoActual()
        If mdtTrabajos Is Nothing Then Exit Sub
        For i As Integer = 0 To mdtTrabajos.Rows.Count - 1
            If CInt([Global].Nz(mdtTrabajos.Rows(i)("IDTrabajo"), 0)) = mintIDTrabajo Then
                Dim x As Integer = 0
                If TieneFechas(mdtTrabajos.Rows(i)) Then x = Math.Max(0, XFecha(CDate(mdtTrabajos.Rows(i)("FechaInicio"))) - cnAnchoNombres - 2 * mintPixelsDia)
                Me.pnlScroll.AutoScrollPosition = New Point(x, Math.Max(0, i * cnAltoFila - cnAltoFila))
                Exit For
            End If
        Next
    End Sub

    Private Sub pnlDibujo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlDibujo.Paint
        Dim g As Graphics = e.Graphics
        g.Clear(Color.White)
        Dim fuente As Font = Me.Font
        Dim intDias As Integer = CInt((mdtmFin - mdtmInicio).TotalDays) + 1

        ' Date scale: a mark per day, week (Mondays) or month (first days), labelled.
        Using lapizEscala As New Pen(Color.Gainsboro)
            For d As Integer = 0 To intDias - 1
                Dim dtm As Date = mdtmInicio.AddDays(d)
                Dim blnMarca As Boolean
                Dim strTexto As String
                Select Case Me.cboEscala.SelectedIndex
                    Case 1
                        blnMarca = dtm.DayOfWeek = DayOfWeek.Monday
                        strTexto = Format(dtm, "dd/MM")
                    Case 2
                        blnMarca = dtm.Day = 1
                        strTexto = Format(dtm, "MMM yy")
                    Case Else
                        blnMarca = True
                        strTexto = dtm.Day.ToString()
                End Select
                If blnMarca Then
                    Dim x As Integer = XFecha(dtm)
                    g.DrawLine(lapizEscala, x, cnAltoCabecera, x, Me.pnlDibujo.Height)
                    g.DrawString(strTexto, fuente, Brushes.DimGray, x + 1, cnAltoCabecera - 16)
                End If
                If Me.cboEscala.SelectedIndex = 0 AndAlso dtm.Day = 1 OrElse d = 0 Then
                    g.DrawString(Format(dtm, "MMMM yyyy"), fuente, Brushes.Black, XFecha(dtm) + 1, 2)
                End If
            Next
        End Using
        Dim xHoy As Integer = XFecha(Date.Today)
        g.DrawLine(Pens.Red, xHoy, cnAltoCabecera, xHoy, Me.pnlDibujo.Height)
        g.DrawLine(Pens.Gray, 0, cnAltoCabecera - 1, Me.pnlDibujo.Width, cnAltoCabecera - 1)
        g.DrawLine(Pens.Gray, cnAnchoNombres - 1, 0, cnAnchoNombres - 1, Me.pnlDibujo.Height)

        If mdtTrabajos Is Nothing Then Exit Sub
        For i As Integer = 0 To mdtTrabajos.Rows.Count - 1
            Dim dr As DataRow = mdtTrabajos.Rows(i)
            Dim y As Integer = cnAltoCabecera + i * cnAltoFila
            Dim blnActual As Boolean = CInt([Global].Nz(dr("IDTrabajo"), 0)) = mintIDTrabajo
            If blnActual Then g.FillRectangle(Brushes.LightYellow, 0, y, Me.pnlDibujo.Width, cnAltoFila)
            Dim strNombre As String = Valor(dr, "CodTrabajo") & " - " & Valor(dr, "DescTrabajo")
            g.DrawString(strNombre, fuente, Brushes.Black, New RectangleF(4, y + 4, cnAnchoNombres - 8, cnAltoFila - 4))
            If TieneFechas(dr) Then
                Dim r As Rectangle = RectanguloBarra(i, dr)
                g.FillRectangle(If(blnActual, Brushes.SteelBlue, Brushes.LightSteelBlue), r)
                Dim intAvance As Integer = CInt(r.Width * Avance(dr) / 100)
                If intAvance > 0 Then g.FillRectangle(Brushes.SeaGreen, New Rectangle(r.X, r.Y + r.Height \ 2 - 2, intAvance, 5))
                g.DrawRectangle(Pens.DarkSlateBlue, r)
            End If
        Next
    End Sub

#End Region

#Region " Ratón y menú "

    Private Function FilaEn(ByVal y As Integer) As DataRow
        If mdtTrabajos Is Nothing OrElse y < cnAltoCabecera Then Return Nothing
        Dim i As Integer = (y - cnAltoCabecera) \ cnAltoFila
        If i < 0 OrElse i >= mdtTrabajos.Rows.Count Then Return Nothing
        Return mdtTrabajos.Rows(i)
    End Function

    Private Sub pnlDibujo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDibujo.MouseDown
        Dim dr As DataRow = FilaEn(e.Y)
        If dr Is Nothing Then Exit Sub
        mintIDTrabajo = CInt([Global].Nz(dr("IDTrabajo"), 0))
        Me.pnlDibujo.Invalidate()
        If e.Button = MouseButtons.Right Then
            mdrMenu = dr
            mdtmFechaMenu = FechaX(Math.Max(e.X, cnAnchoNombres))
            Me.mnuVerFicha.Enabled = True
            Me.mnuAvance.Enabled = TieneFechas(dr)
            Me.mnuTrabajo.Show(Me.pnlDibujo, e.Location)
            Exit Sub
        End If
        If e.Button <> MouseButtons.Left OrElse Not TieneFechas(dr) Then Exit Sub
        Dim r As Rectangle = RectanguloBarra(mdtTrabajos.Rows.IndexOf(dr), dr)
        If Not r.Contains(e.Location) AndAlso Not (Math.Abs(e.X - r.Right) <= cnMargenBorde AndAlso e.Y >= r.Top AndAlso e.Y <= r.Bottom) Then Exit Sub
        mdrArrastre = dr
        mintXInicial = e.X
        mdtmInicioOriginal = CDate(dr("FechaInicio"))
        mdtmFinOriginal = CDate(dr("FechaFin"))
        mModo = If(Math.Abs(e.X - r.Right) <= cnMargenBorde, ModoArrastre.CambiarFin, ModoArrastre.Mover)
    End Sub

    Private Sub pnlDibujo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDibujo.MouseMove
        If mModo = ModoArrastre.Ninguno Then
            Dim dr As DataRow = FilaEn(e.Y)
            Dim curNuevo As Cursor = Cursors.Default
            If Not dr Is Nothing AndAlso TieneFechas(dr) Then
                Dim r As Rectangle = RectanguloBarra(mdtTrabajos.Rows.IndexOf(dr), dr)
                If Math.Abs(e.X - r.Right) <= cnMargenBorde AndAlso e.Y >= r.Top AndAlso e.Y <= r.Bottom Then
                    curNuevo = Cursors.SizeWE
                ElseIf r.Contains(e.Location) Then
                    curNuevo = Cursors.Hand
                End If
            End If
            Me.pnlDibujo.Cursor = curNuevo
            Exit Sub
        End If
        Dim intDias As Integer = CInt(Math.Round((e.X - mintXInicial) / mintPixelsDia))
        If mModo = ModoArrastre.Mover Then
            mdrArrastre("FechaInicio") = mdtmInicioOriginal.AddDays(intDias)
            mdrArrastre("FechaFin") = mdtmFinOriginal.AddDays(intDias)
        Else
            Dim dtmFin As Date = mdtmFinOriginal.AddDays(intDias)
            If dtmFin < mdtmInicioOriginal Then dtmFin = mdtmInicioOriginal
            mdrArrastre("FechaFin") = dtmFin
        End If
        Me.pnlDibujo.Invalidate()
    End Sub

    Private Sub pnlDibujo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDibujo.MouseUp
        If mModo = ModoArrastre.Ninguno Then Exit Sub
        mModo = ModoArrastre.Ninguno
        Dim dr As DataRow = mdrArrastre
        mdrArrastre = Nothing
        If CDate(dr("FechaInicio")) = mdtmInicioOriginal AndAlso CDate(dr("FechaFin")) = mdtmFinOriginal Then Exit Sub
        dr.AcceptChanges()
        RaiseEvent UpdateTrabajo(CInt(dr("IDTrabajo")), CDate(dr("FechaInicio")), CDate(dr("FechaFin")), Avance(dr), 0)
        CalcularRango()
        Redibujar()
    End Sub

    Private Sub pnlDibujo_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDibujo.MouseDoubleClick
        Dim dr As DataRow = FilaEn(e.Y)
        If Not dr Is Nothing Then RaiseEvent VerFichaTrabajo(CInt(dr("IDTrabajo")))
    End Sub

    Private Sub mnuVerFicha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuVerFicha.Click
        If Not mdrMenu Is Nothing Then RaiseEvent VerFichaTrabajo(CInt(mdrMenu("IDTrabajo")))
    End Sub

    ''' <summary>A new job from the date clicked, as long as the job clicked (one day when it has no dates).</summary>
    Private Sub mnuNuevoTrabajo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNuevoTrabajo.Click
        If mdrMenu Is Nothing Then Exit Sub
        Dim intDuracion As Integer = 0
        If TieneFechas(mdrMenu) Then intDuracion = CInt((CDate(mdrMenu("FechaFin")).Date - CDate(mdrMenu("FechaInicio")).Date).TotalDays)
        RaiseEvent UpdateInsertTrabajo(CInt(mdrMenu("IDTrabajo")), mdtmFechaMenu, mdtmFechaMenu.AddDays(intDuracion))
    End Sub

    Private Sub mnuAvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAvance.Click
        If mdrMenu Is Nothing OrElse Not TieneFechas(mdrMenu) Then Exit Sub
        Dim strValor As String = Microsoft.VisualBasic.Interaction.InputBox(ExpertisApp.Traslate("Avance estimado (%)"), Me.mnuAvance.Text, Avance(mdrMenu).ToString())
        If strValor.Trim.Length = 0 Then Exit Sub
        If Not IsNumeric(strValor) OrElse CDbl(strValor) < 0 OrElse CDbl(strValor) > 100 Then
            ExpertisApp.GenerateMessage("El avance debe ser un número entre 0 y 100.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If mdrMenu.Table.Columns.Contains("AvanceEstimado") Then
            mdrMenu("AvanceEstimado") = CDbl(strValor)
            mdrMenu.AcceptChanges()
        End If
        RaiseEvent UpdateTrabajo(CInt(mdrMenu("IDTrabajo")), CDate(mdrMenu("FechaInicio")), CDate(mdrMenu("FechaFin")), CDbl(strValor), 0)
        Me.pnlDibujo.Invalidate()
    End Sub

    Private Sub cboEscala_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEscala.SelectedIndexChanged
        mintPixelsDia = New Integer() {24, 8, 3}(Math.Max(0, Me.cboEscala.SelectedIndex))
        Redibujar()
    End Sub

#End Region

    ''' <summary>The drawing surface, double-buffered so dragging a bar does not flicker.</summary>
    Friend Class PanelDibujo
        Inherits System.Windows.Forms.Panel
        Public Sub New()
            MyBase.New()
            Me.DoubleBuffered = True
            Me.ResizeRedraw = True
        End Sub
    End Class

End Class
