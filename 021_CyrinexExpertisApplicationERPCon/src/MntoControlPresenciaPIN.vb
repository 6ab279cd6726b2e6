' Turns the attendance form into a PIN screen: the masked operator box is checked against the
' PINControl column of MDtOperarios as soon as four characters are typed. A match goes to
' AsignarOperario and focus moves to accept. No match hides the action controls, empties the box
' and shows a fading message. MBlnValidandoOperario and MBlnCancel guard the handlers against the
' text changes they cause themselves.
#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.ControlPresencia
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI

#End Region

Public Class MntoControlPresenciaPIN
    Inherits MntoControlPresencia

    ''' <summary>
    ''' True only while AsignarOperario runs, so text changes made during the assignment skip the
    ''' PIN lookup here and in Validated.
    ''' </summary>
    Dim MBlnValidandoOperario As Boolean = False

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region " Métodos "

    Protected Overrides Sub TxtOperario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        MyBase.TxtOperario_TextChanged(sender, e)

        If Not MBlnValidandoOperario Then
            If Length(TxtOperario.Text) = 4 Then
                ' Single quotes are doubled so the PIN stays a valid DataTable.Select literal,
                ' e.g. 12'4 gives the filter PINControl = '12''4'.
                Dim RowsOperario As DataRow() = MDtOperarios.Select("PINControl = '" & TxtOperario.Text.Replace("'", "''") & "'")
                If RowsOperario.Length > 0 Then
                    '-- Ha encontrado un Operario que coincide con el PIN
                    MBlnValidandoOperario = True
                    MBlnChangeSel = False
                    ' If several operators share a PIN, only the first matching row is used.
                    AsignarOperario(CStr(RowsOperario(0)("IDOperario")))
                    BtnAceptar.Focus()
                    MBlnValidandoOperario = False
                Else
                    MBlnCancel = True

                    BtnCancelar.Visible = False
                    BtnAceptar.Visible = False
                    BtnAusencia.Visible = False
                    FrmListadoAusencias.Visible = False
                    FrmListadoOperarios.Visible = False
                    TxtMotivoAusencia.Visible = False

                    TxtOperario.Focus()
                    ' Clearing the box re-enters this handler with empty text. With MBlnCancel
                    ' still True, that nested pass takes the other branch, shows the message and
                    ' resets the flag. Back here the flag is then normally False, so the message
                    ' appears only once.
                    TxtOperario.Text = String.Empty
                    TxtMotivoAusencia.Text = String.Empty
                    BtnListadoAusencias.Visible = False
                    BtnTecladoAusencias.Visible = False

                    If MBlnCancel Then frmMessages.ShowText("EL PIN INTRODUCIDO NO EXISTE...")

                    MBlnCancel = False
                End If
            Else
                ' Reached with an empty or partial PIN. It acts only when a cleared box has set
                ' MBlnCancel, so typing the first three digits does nothing.
                If MBlnCancel Then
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

                    frmMessages.ShowText("EL PIN INTRODUCIDO NO EXISTE...")

                    MBlnCancel = False
                End If
            End If
            FrmListadoOperarios.Visible = False
        End If

    End Sub

    Private Sub TxtOperario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOperario.Validated
        If Not MBlnValidandoOperario Then
            ' On leaving the box, a full PIN with no match is rejected, and so is any other
            ' length, empty included.
            If Length(TxtOperario.Text) = 4 Then
                Dim RowsOperario As DataRow() = MDtOperarios.Select("PINControl = '" & TxtOperario.Text.Replace("'", "''") & "'")
                If RowsOperario.Length = 0 Then
                    frmMessages.ShowText("EL PIN INTRODUCIDO NO EXISTE...")
                    TxtOperario.Text = String.Empty
                End If
            Else
                MBlnCancel = True
                TxtOperario.Text = String.Empty
                If MBlnCancel Then frmMessages.ShowText("EL PIN INTRODUCIDO NO EXISTE...")
                MBlnCancel = False
            End If
        End If
    End Sub

    Private Sub MntoControlPresenciaPIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TxtOperario.PasswordChar = CChar("*")
        FrmDatos.Text = "Introduzca PIN"

        ModoTecladoPass = True

    End Sub

    Protected Overrides Sub BtnAusencia_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.BtnAusencia_Click(sender, e)

        FrmListadoOperarios.Visible = False

    End Sub

#End Region

End Class
