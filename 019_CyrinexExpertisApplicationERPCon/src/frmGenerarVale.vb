' Shows a dialog that prepares one vale row for an albaran and hands it back through DatosVale.
' Before showing it, the caller sets Albaran, Importe and CentroGestion, and may pass an existing
' vale in DatosVale. On load, an empty or missing DatosVale fills the fields with a new number
' from the centre's counter, a default expiry date and the given amount. Otherwise the fields show
' the first existing row. Accepting runs the checks, builds a new table from the form fields and
' closes with OK, and the caller then reads DatosVale.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Public Class frmGenerarVale
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Written only into the IDAlbaran column when the dialog is accepted; it is never displayed.
    ''' </summary>
    Private MIntAlbaran As Integer
    Private MDblImporte As Double
    ''' <summary>
    ''' On entry this holds any existing vale to display; after a successful accept it points to the
    ''' newly built table instead.
    ''' </summary>
    Private MDtVale As DataTable
    Private MStrCentroGest As String

#Region "Propiedades"

    Public WriteOnly Property Albaran() As Integer
        Set(ByVal value As Integer)
            MIntAlbaran = value
        End Set
    End Property

    Public WriteOnly Property Importe() As Double
        Set(ByVal value As Double)
            MDblImporte = value
        End Set
    End Property

    Public Property DatosVale() As DataTable
        Get
            Return MDtVale
        End Get
        Set(ByVal value As DataTable)
            MDtVale = value
        End Set
    End Property

    Public WriteOnly Property CentroGestion() As String
        Set(ByVal value As String)
            MStrCentroGest = value
        End Set
    End Property

#End Region

#Region "Métodos ventana genérica"

    Private Sub LoadDatos()
        If MDtVale Is Nothing OrElse MDtVale.Rows.Count = 0 Then
            Me.TxtVale.Text = ExpertisApp.ExecuteTask(Of String, String)(AddressOf TPVVale.ObtenerContadorTPVVale, MStrCentroGest)
            ' The expiry date is today plus the TPVValidezVales parameter, so a value of 30 set on
            ' day 1 gives day 31.
            Dim IdayDev As Integer = New Parametro().TPVValidezVales
            Me.ClbFechaCad.Value = Today.Date.AddDays(IdayDev)
            Me.NtbImporte.Value = MDblImporte
        Else
            ' Only row 0 is read, so any further rows in a passed table are ignored.
            Me.TxtVale.Text = MDtVale.Rows(0).Item("IDVale")
            Me.NtbImporte.Value = MDtVale.Rows(0).Item("Importe")
            Me.ClbFechaCad.Value = MDtVale.Rows(0).Item("FechaCaducidad")
            Me.TxtObservaciones.Text = MDtVale.Rows(0).Item("Observaciones")
        End If
    End Sub

    Private Function Comprobaciones() As Boolean
        ' Checks run in order and stop at the first failure, so the user sees one message at a
        ' time.
        If Length(Me.TxtVale.Text) = 0 Then
            ExpertisApp.GenerateMessage("No se ha cargado correctamente el contador de Vales de TPV.|No se puede generar un nuevo número de vale.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
            Return False
        ElseIf Length(Me.ClbFechaCad.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado una fecha de caducidad.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf Length(Me.NtbImporte.Value) = 0 OrElse Me.NtbImporte.Value = 0 Then
            ExpertisApp.GenerateMessage("No se ha especificado una cantidad de importe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub GuardarDatos()
        ' AddNewForm supplies a fresh table, so the table passed in is replaced rather than
        ' edited, and the code relies on it having a row 0.
        MDtVale = New TPVVale().AddNewForm
        MDtVale.Rows(0).Item("IDAlbaran") = MIntAlbaran
        MDtVale.Rows(0).Item("IDVale") = Me.TxtVale.Text
        MDtVale.Rows(0).Item("Importe") = Me.NtbImporte.Value
        MDtVale.Rows(0).Item("FechaCaducidad") = Me.ClbFechaCad.Value
        MDtVale.Rows(0).Item("Observaciones") = Me.TxtObservaciones.Text
    End Sub

#End Region

#Region "Eventos"

    Private Sub frmGenerarVale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadDatos()
    End Sub

    Private Sub frmGenerarVale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select e.KeyCode
            Case Keys.Escape
                ' Escape sets the result directly, while F12 goes through the Cancel button's
                ' click handler; both end in Cancel.
                Me.DialogResult = DialogResult.Cancel
            Case Keys.F11
                Me.BtnAceptar.PerformClick()
            Case Keys.F12
                Me.BtnCancelar.PerformClick()
        End Select
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Comprobaciones() Then
            GuardarDatos()
            ' OK is set only after the checks pass and the row is filled, so on failure the dialog
            ' stays open.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

End Class
