' Shows the rows of the vFrmTPVAlbAparcados view for the point of sale held in TPVInfo and returns
' the chosen row's IDAlbaran to the caller. The caller must set TPVInfo before the form loads,
' because the Load handler calls LoadData, which reads its fields to build the filter. A
' double-click, Enter or the accept button writes the selected IDAlbaran into
' TPVInfo.ModoBusquedaAlbaran and closes the form with OK. Escape, F12 or the close button close
' it with Cancel. Holding Control overlays each button's tooltip text as a large label, and
' releasing Control removes those labels.
Imports Cyrinex.Expertis.Engine.UI.FormModules
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.TPV
Public Class frmTicketsAparcados
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' State shared with the caller: LoadData reads the filter values from it, and the selection
    ''' handlers write the result into it.
    ''' </summary>
    Private MStTPVInfo As ClsTPVInfo

    Public Property TPVInfo() As ClsTPVInfo
        Get
            Return MStTPVInfo
        End Get
        Set(ByVal Value As ClsTPVInfo)
            MStTPVInfo = Value
        End Set
    End Property

#Region " Métodos Comunes "
    Private Sub LoadData()

        Dim MdtTemp As DataTable

        Dim MftFiltro As New Filter

        ' The centre is always filtered on, while Caja and IDRecurso are added only when
        ' non-empty, so an empty Caja lists every TPV of that centre.
        MftFiltro.Add("IDCentroGestion", FilterOperator.Equal, MStTPVInfo.CentroGestion)

        If Length(MStTPVInfo.Caja) > 0 Then
            MftFiltro.Add("IDTPV", FilterOperator.Equal, MStTPVInfo.Caja)
        End If
        If Length(MStTPVInfo.IDRecurso) > 0 Then
            MftFiltro.Add("IDRecurso", FilterOperator.Equal, MStTPVInfo.IDRecurso)
        End If

        'El filtrado de estados, familias y situaciones se elimina, ya que sólo tiene sentido al grabar una factura
        MdtTemp = New DataEngine().Filter("vFrmTPVAlbAparcados", MftFiltro, Nothing, Nothing, False, False)

        ' With no rows the grid is left unbound, and every selection handler checks for that to do
        ' nothing.
        If Not MdtTemp Is Nothing AndAlso MdtTemp.Rows.Count > 0 Then
            Me.GrdAlbAparcados.DataSource = MdtTemp
            Me.GrdAlbAparcados.Focus()
            ' Focusing the grid on its first cell lets Enter pick the first row without using the
            ' mouse.
            Me.GrdAlbAparcados.Col = 0
            Me.GrdAlbAparcados.Row = 0
        Else
            Me.GrdAlbAparcados.DataSource = Nothing
        End If

    End Sub
#End Region

#Region "EventHandlers"

    ''' <summary>
    ''' Only releasing the Control key itself clears the overlays. Children are disposed from the
    ''' last index down so the remaining indexes stay valid, and a label's font is disposed only
    ''' when the button does not share it, since KeyDown gives each label its own new font.
    ''' </summary>
    Private Sub frmTicketsAparcados_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            Dim ctrl As Control
            For Each ctrl In Me.PnlButtons.Controls
                If TypeOf (ctrl) Is Cyrinex.Expertis.Engine.UI.Button Then
                    If CType(ctrl, Cyrinex.Expertis.Engine.UI.Button).Controls.Count > 0 Then
                        Dim i As Integer
                        For i = CType(ctrl, Cyrinex.Expertis.Engine.UI.Button).Controls.Count - 1 To 0 Step -1
                            Dim child As Control = CType(ctrl, Cyrinex.Expertis.Engine.UI.Button).Controls(i)
                            Dim fnt As Font = Nothing
                            If TypeOf (child) Is Cyrinex.Expertis.Engine.UI.Label AndAlso Not child.Font Is ctrl.Font Then fnt = child.Font
                            child.Dispose()
                            If Not fnt Is Nothing Then fnt.Dispose()
                        Next
                        CType(ctrl, Cyrinex.Expertis.Engine.UI.Button).Controls.Clear()
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub frmTicketsAparcados_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
#End Region

    Private Sub frmGestionAlmacen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Modifiers = Keys.Control Then
            Dim ctrl As Control
            For Each ctrl In Me.PnlButtons.Controls
                If TypeOf (ctrl) Is Cyrinex.Expertis.Engine.UI.Button Then
                    ' Holding Control repeats KeyDown, so this check keeps labels from piling up
                    ' on a button.
                    If CType(ctrl, Cyrinex.Expertis.Engine.UI.Button).Controls.Count = 0 Then
                        Dim lbl As New Cyrinex.Expertis.Engine.UI.Label
                        CType(ctrl, Cyrinex.Expertis.Engine.UI.Button).Controls.Add(lbl)
                        lbl.Text = CType(ctrl, Cyrinex.Expertis.Engine.UI.Button).ToolTipText
                        lbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                        lbl.BackColor = Color.White
                        lbl.BorderStyle = BorderStyle.FixedSingle
                        ' Centres the label on its button: a 120 by 60 button with a 100 by 23
                        ' label gives (10, 18), because CInt rounds 18.5 to the even value.
                        lbl.Location = New Point(CInt((ctrl.Width / 2) - (lbl.Width / 2)), CInt((ctrl.Height / 2) - (lbl.Height / 2)))
                        lbl.BringToFront()

                    End If
                End If
            Next
        End If

        ' These shortcuts apply whether or not Control is held.
        Select Case e.KeyCode
            Case Keys.Escape, Keys.F12
                Me.BtnCerrar.PerformClick()
            Case Keys.F11
                Me.BtnAceptar.PerformClick()
        End Select
    End Sub

#Region "Gestion Detalle"
    Private Sub GrdAlbAparcados_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdAlbAparcados.DoubleClick
        If Not Me.GrdAlbAparcados.DataSource Is Nothing Then
            ' A double-click only checks that the grid is bound, not that a row is selected.
            MStTPVInfo.ModoBusquedaAlbaran = CInt(GrdAlbAparcados.GetValue("IDAlbaran"))
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    Private Sub GrdAlbAparcados_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdAlbAparcados.KeyUp
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ' Enter and the accept button need a current row and a non-empty selection before they
            ' read IDAlbaran.
            If Not Me.GrdAlbAparcados.DataSource Is Nothing AndAlso _
                Me.GrdAlbAparcados.Row <> -1 AndAlso _
                Not Me.GrdAlbAparcados.SelectedRows Is Nothing AndAlso Me.GrdAlbAparcados.SelectedRows.Rows.Count > 0 Then

                MStTPVInfo.ModoBusquedaAlbaran = CInt(GrdAlbAparcados.GetValue("IDAlbaran"))
                Me.DialogResult = Windows.Forms.DialogResult.OK

            End If
        End If
    End Sub
#End Region

#Region "EventhandlerButtons"
    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        If Not Me.GrdAlbAparcados.DataSource Is Nothing AndAlso _
                Me.GrdAlbAparcados.Row <> -1 AndAlso _
                Not Me.GrdAlbAparcados.SelectedRows Is Nothing AndAlso Me.GrdAlbAparcados.SelectedRows.Rows.Count > 0 Then

            MStTPVInfo.ModoBusquedaAlbaran = CInt(GrdAlbAparcados.GetValue("IDAlbaran"))
            ' Setting DialogResult closes the modal form and returns OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' Cancel leaves ModoBusquedaAlbaran as it was.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
#End Region
End Class
