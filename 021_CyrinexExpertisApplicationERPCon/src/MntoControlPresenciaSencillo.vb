' Runs a simple clock-in kiosk: operators are loaded once into a table, and a typed or
' keypad-entered code is matched in memory. A 4-character code is matched by PIN and a
' 13-character code by card. For a match, the business layer decides the next clocking type, the
' record is saved, and a fading ENTRADA or SALIDA message names the operator. The box is then
' cleared for the next person, and a timer keeps the clock label current.
#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.ControlPresencia
Imports Cyrinex.Expertis.Business.General

#End Region

Public Class MntoControlPresenciaSencillo
    Inherits FormBase

    ''' <summary>
    ''' Filled only at form load, so operators added later are not found until the form is reopened.
    ''' </summary>
    Dim MDtOperarios As DataTable
    Dim MDescOperario As String
    Dim MBlnLoad As Boolean
    Dim MBlnFuentes As Boolean

#Region " Métodos "

    Private Sub LoadOperarios()
        MDtOperarios = New Operario().Filter()
    End Sub

    Private Sub MntoControlPresenciaLibreria_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Activated fires each time the form regains focus, and MBlnFuentes limits the larger
        ' fonts to the first time.
        If MBlnFuentes Then Exit Sub
        MBlnFuentes = True

        Dim fLabel As New System.Drawing.Font("Verdana", 22, Drawing.FontStyle.Bold)
        LblHora.Font = fLabel

        Dim fInput As New System.Drawing.Font("Verdana", 26, Drawing.FontStyle.Bold)
        TxtOperario.Font = fInput


        Dim fButton As New System.Drawing.Font("Verdana", 16, Drawing.FontStyle.Bold)

        BtnAceptar.Font = fButton
        BtnTeclado.Font = fButton


    End Sub

#End Region

#Region " Eventos "

    Private Sub TimerHora_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHora.Tick
        LblHora.Text = Date.Now().ToShortTimeString
    End Sub

    Private Sub BtnTeclado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTeclado.Click

        ' Modal on-screen keypad with a masked code box. On OK its code is copied in and submitted
        ' as if Aceptar were pressed.
        Using FrmTecladoT As New ControlPresencia.frmTeclado
        FrmTecladoT.FrmDato.Text = "Operario"

        FrmTecladoT.ModoHora = False
        FrmTecladoT.TxtCodigo.PasswordChar = CChar("*")

        Dim Resultado As DialogResult = FrmTecladoT.ShowDialog()

        If Resultado = Windows.Forms.DialogResult.OK Then
            TxtOperario.Text = FrmTecladoT.Codigo
            BtnAceptar.PerformClick()
        End If
        End Using

    End Sub

    Private Sub TxtOperario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOperario.KeyDown

        ' Enter in the box submits the code the same way as the accept button.
        If e.KeyCode = Keys.Return OrElse e.KeyCode = Keys.Enter Then
            BtnAceptar.PerformClick()
        End If

    End Sub

    Private Sub MntoControlPresenciaLibreria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MBlnLoad = True

        TxtOperario.Focus()
        LblHora.Text = Date.Now().ToShortTimeString

        LoadOperarios()

        MBlnLoad = False
    End Sub

    Private Sub TxtOperario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOperario.TextChanged
        BtnAceptar.Visible = IIf(Length(TxtOperario.Text) > 0, True, False)
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        'Comprobamos que ha completado un código, éste debe ser de 4 caracteres en caso de ser la búsqueda por un PIN definido
        'o de 13 caracteres en caso de ser la búsqueda por un código de tarjeta.

        If Length(TxtOperario.Text) > 0 AndAlso (Length(TxtOperario.Text) = 4 OrElse Length(TxtOperario.Text) = 13) Then

            ' The length picks the column: 4 characters search PINControl, 13 search
            ' TarjetaControl. For example, 1234 gives PINControl = '1234'. Single quotes are
            ' doubled for the Select literal.
            Dim strTextIdentificacion As String = IIf(Length(TxtOperario.Text) = 4, "PINControl", "TarjetaControl")

            Dim RowsOperario As DataRow() = MDtOperarios.Select(strTextIdentificacion & " = '" & TxtOperario.Text.Replace("'", "''") & "'")

            If RowsOperario.Length > 0 Then

                ' Second lookup by the matched IDOperario, used only to read DescOperario for the
                ' message.
                Dim RowsOperarioDesc As DataRow() = MDtOperarios.Select("IDOperario = '" & RowsOperario(0)("IDOperario") & "'")

                If RowsOperarioDesc.Length > 0 Then

                    MDescOperario = RowsOperarioDesc(0)("DescOperario")

                    Dim intTipoAccion As Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte

                    ' CheckNextParte, run through ExecuteTask, works out from the operator id what
                    ' kind of clocking this is. The same value is saved and then picks the
                    ' message.
                    intTipoAccion = ExecuteTask(Of String, Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte)(AddressOf Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.CheckNextParte, _
                                                                                               RowsOperario(0)("IDOperario"))

                    Dim Dt As Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.DataParteOperario = New Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.DataParteOperario(RowsOperario(0)("IDOperario"), _
                                                                                                          intTipoAccion, _
                                                                                                          String.Empty)

                    ' The record is saved before any message is chosen, so it is stored even when
                    ' the type shows no message.
                    ExecuteTask(Of Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.DataParteOperario)(AddressOf Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.SaveDataParte, Dt)

                    ' All three entry types show ENTRADA and TipoSalida shows SALIDA. Any other
                    ' value saves without a message.
                    Select Case intTipoAccion

                        Case Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte.TipoEntradaPrimera, _
                             Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte.TipoEntrada, _
                             Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte.TipoEntradaConAusencia

                            frmMessages.ShowText(MDescOperario & vbNewLine & "\ENTRADA/")

                        Case Cyrinex.Expertis.Business.ControlPresencia.ControlPresencia.enumTipoAltaParte.TipoSalida

                            frmMessages.ShowText(MDescOperario & vbNewLine & "\SALIDA/")

                    End Select

                    TxtOperario.Text = String.Empty
                Else
                    frmMessages.ShowText("EL OPERARIO INTRODUCIDO NO EXISTE...")
                    TxtOperario.Text = String.Empty
                End If

            Else
                frmMessages.ShowText("EL OPERARIO INTRODUCIDO NO EXISTE...")
                TxtOperario.Text = String.Empty
            End If

        Else
            frmMessages.ShowText("NO SE HA INTRODUCIDO UN OPERARIO...")
            TxtOperario.Text = String.Empty
        End If

        ' Every path ends here, leaving the box empty and focused for the next operator.
        TxtOperario.Text = String.Empty
        TxtOperario.Focus()

    End Sub

#End Region

End Class
