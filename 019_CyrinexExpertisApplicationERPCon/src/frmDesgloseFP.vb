' Shows the payment-method lines of the TPV record handed in through SelDataTPV in a grid, and
' lets the user undo the payments stored against that record's IDAlbaran. The caller must set
' SelDataTPV before showing the form, because Load calls LoadData, which reads its MFormasPagoTPV
' list. SoloLectura hides the options frame and blocks the F3 shortcut. Holding Ctrl overlays each
' button's tooltip text on it until Ctrl is released.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.TPV

Public Class frmDesgloseFP
    Inherits Engine.UI.FormBase


    Private MDataTPV As DataTPV
    Public Property SelDataTPV() As DataTPV
        Get
            Return MDataTPV
        End Get
        Set(ByVal value As DataTPV)
            MDataTPV = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to editable; it is read only in LoadData and the F3 shortcut.
    ''' </summary>
    Private MBlnSoloLectura As Boolean = False
    Public WriteOnly Property SoloLectura() As Boolean
        Set(ByVal value As Boolean)
            MBlnSoloLectura = value
        End Set
    End Property

    Private Sub LoadData()

        Me.GridFormaPago.DataSource = SelDataTPV.MFormasPagoTPV

        Me.btnBorrarPago.Enabled = True

        ' Read-only mode only hides the frame; it does not disable the delete button set just
        ' above.
        If MBlnSoloLectura Then
            Me.FrmOpcionesFP.Visible = False
        End If

    End Sub

#Region "Eventos de cÓntrol del frm"

    Private Sub frmDesgloseFP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' This matches only Ctrl on its own, so Ctrl+Shift shows no labels.
        If e.Modifiers = Keys.Control Then
            ' KeyDown repeats while Ctrl is held, so this check stops a second label from being
            ' stacked on the button.
            If Me.btnBorrarPago.Controls.Count = 0 Then
                Dim l As New Engine.UI.Label
                Me.btnBorrarPago.Controls.Add(l)
                l.Text = Me.btnBorrarPago.ToolTipText
                l.Font = New System.Drawing.Font("Verdana", 14, Drawing.FontStyle.Bold)
                l.BackColor = Color.White
                l.BorderStyle = BorderStyle.FixedSingle
                ' This centres the label on the button, with rounding to even: a 75-wide button
                ' and a 100-wide label give 37.5 - 50 = -12.5, which becomes -12.
                l.Location = CType(New Drawing.Point(CType(Me.btnBorrarPago.Width / 2 - l.Width / 2, Integer), CType(Me.btnBorrarPago.Height / 2 - l.Height / 2, Integer)), System.Drawing.Point)
                l.BringToFront()
            End If
            If Me.BtnCancelar.Controls.Count = 0 Then
                Dim l As New Engine.UI.Label
                Me.BtnCancelar.Controls.Add(l)
                l.Text = Me.BtnCancelar.ToolTipText
                l.Font = New System.Drawing.Font("Verdana", 14, Drawing.FontStyle.Bold)
                l.BackColor = Color.White
                l.BorderStyle = BorderStyle.FixedSingle
                l.Location = CType(New Drawing.Point(CType(Me.BtnCancelar.Width / 2 - l.Width / 2, Integer), CType(Me.BtnCancelar.Height / 2 - l.Height / 2, Integer)), System.Drawing.Point)
                l.BringToFront()
            End If
        End If

        Select Case e.KeyCode
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F3
                ' This check keeps the shortcut from deleting payments in read-only mode.
                If Not MBlnSoloLectura Then
                    Me.btnBorrarPago.PerformClick()
                End If
            Case Keys.F12
                Me.BtnCancelar.PerformClick()
        End Select
    End Sub

    Private Sub frmDesgloseFP_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            ' KeyUp passes each button that still holds a label to QuitarEtiquetas.
            If Me.btnBorrarPago.Controls.Count > 0 Then
                QuitarEtiquetas(Me.btnBorrarPago)
            End If
            If Me.BtnCancelar.Controls.Count > 0 Then
                QuitarEtiquetas(Me.BtnCancelar)
            End If
        End If
    End Sub
#End Region

    Private Sub frmDesgloseFP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private Sub btnBorrarPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarPago.Click

        ' Nothing happens unless the record carries an IDAlbaran greater than zero.
        If Nz(SelDataTPV.IDAlbaran, Nothing) > 0 Then
            If Engine.UI.ExpertisApp.GenerateMessage("Desea borrar los pagos realizados en este Albarán?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                ' The form closes with OK only when DeshacerPago returns True; otherwise it stays
                ' open.
                If Engine.UI.ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf AlbaranVentaFormaPago.DeshacerPago, SelDataTPV.IDAlbaran) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
