' Shows a message dialog whose title, message text and button layout the caller sets through
' write-only properties before showing it. Choosing a button mode relabels and repositions the two
' buttons. Their click handlers set DialogResult, which closes a dialog shown with ShowDialog and
' gives the caller its answer. F9 and F10 act as keyboard shortcuts for the two buttons, and the
' label fonts are rebuilt each time the form is activated.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI

Public Class frmMessage
    Inherits FormBase

    Public Enum enumModoBotones
        ModoSiNo
        ModoAceptarCancelar
        ModoCerrar
    End Enum

    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            Me.LblTitulo.Text = Value
        End Set
    End Property

    Public WriteOnly Property Message() As String
        Set(ByVal Value As String)
            Me.LblMessage.Text = Value
        End Set
    End Property

    Public WriteOnly Property ModoBotones() As enumModoBotones
        Set(ByVal Value As enumModoBotones)
            ' The accept/cancel and yes/no modes place BtnAceptar at x=79 beside BtnCancelar.
            ' Close mode hides BtnCancelar and moves BtnAceptar to x=137.
            Select Case Value
                Case enumModoBotones.ModoAceptarCancelar
                    Me.BtnAceptar.Visible = True
                    Me.BtnAceptar.Text = "Aceptar"
                    Me.BtnAceptar.Location = New Drawing.Point(79, 7)
                    Me.BtnCancelar.Visible = True
                    Me.BtnCancelar.Text = "Cancelar"
                Case enumModoBotones.ModoCerrar
                    Me.BtnAceptar.Visible = True
                    Me.BtnAceptar.Text = "Cerrar"
                    Me.BtnAceptar.Location = New Drawing.Point(137, 7)
                    Me.BtnCancelar.Visible = False
                Case enumModoBotones.ModoSiNo
                    Me.BtnAceptar.Visible = True
                    Me.BtnAceptar.Text = "Si"
                    Me.BtnAceptar.Location = New Drawing.Point(79, 7)
                    Me.BtnCancelar.Visible = True
                    Me.BtnCancelar.Text = "No"

            End Select
        End Set
    End Property

    Private TituloFont As Drawing.Font
    Private MessageFont As Drawing.Font

    ''' <summary>
    ''' Each new font is assigned to its label before the one kept in the field is disposed. This
    ''' way the label never holds a disposed font, and repeated activations don't leave old fonts
    ''' undisposed.
    ''' </summary>
    Private Sub LoadFonts()
        Dim Font As Drawing.Font
        Font = New Drawing.Font("Verdana", 10, Drawing.FontStyle.Bold)
        Me.LblTitulo.Font = Font
        If TituloFont IsNot Nothing Then TituloFont.Dispose()
        TituloFont = Font
        Font = New Drawing.Font("Verdana", 14, Drawing.FontStyle.Bold)
        Me.LblMessage.Font = Font
        If MessageFont IsNot Nothing Then MessageFont.Dispose()
        MessageFont = Font
    End Sub

    Private Sub frmMessage_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.LoadFonts()
    End Sub
    ''' <summary>
    ''' The base class sees the key first. F10 and F9 then trigger the cancel and accept buttons and
    ''' are reported as handled whatever the base returned.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim Handled As Boolean = MyBase.ProcessDialogKey(keyData)
        Select Case keyData
            Case Keys.F10
                Me.BtnCancelar.PerformClick()
                Handled = True
            Case Keys.F9
                Me.BtnAceptar.PerformClick()
                Handled = True
        End Select
        Return Handled
    End Function

    ''' <summary>
    ''' Setting DialogResult closes a modally shown form and returns OK to the caller.
    ''' </summary>
    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
