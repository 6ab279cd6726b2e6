' Asks the user whether a declaration complements or substitutes an earlier one, and for that
' earlier declaration's number. The caller may set NumDeclaracion before showing the form, which
' prefills the text box once an option is picked. Accept validates the input, then records "C" or
' "S" and the number. The caller reads the properties after the dialog returns OK.
#Region "Option Definitions"
Option Explicit On

#End Region

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmDeclaCompSust
    Inherits Engine.UI.FormBase

    Private MStrComp As String = String.Empty
    Private MStrSustit As String = String.Empty
    ''' <summary>
    ''' Holds the number supplied by the caller and is overwritten with the text box contents on
    ''' accept.
    ''' </summary>
    Private MStrNumDecla As String = String.Empty

    Public ReadOnly Property Complementaria() As String
        Get
            Return Me.MStrComp
        End Get
    End Property

    Public ReadOnly Property Sustitutiva() As String
        Get
            Return Me.MStrSustit
        End Get
    End Property

    Public Property NumDeclaracion() As String
        Get
            Return Me.MStrNumDecla
        End Get
        Set(ByVal Value As String)
            Me.MStrNumDecla = Value
        End Set
    End Property

    Private Function ComprobarDatosObligatorios() As Boolean
        If Me.RadioComplementaria.Checked OrElse Me.RadioSustitutiva.Checked Then
            ' Only the length is checked, not that the characters are digits, so a 12-character
            ' entry shows the warning and keeps the dialog open.
            If Length(Me.TxtNumDeclaAnt.Text) <> 13 Then
                ExpertisApp.GenerateMessage("No se ha especificado el Número de Declaración anterior a la que se complementa/sustituye (Longitud de 13 Digitos).", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            Return True
        Else
            ' With neither option chosen the user may still continue, and answering No keeps the
            ' dialog open.
            If ExpertisApp.GenerateMessage("No se ha seleccionado ninguna opción." & "|" & "¿Desea generar el fichero sin estas opciones?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    Private Sub RadioComplementaria_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioSustitutiva.CheckedChanged, RadioComplementaria.CheckedChanged
        Me.TxtNumDeclaAnt.Enabled = True
        ' Prefills only when a number was supplied and the box is still empty, so typed text is
        ' not overwritten.
        If Length(Me.MStrNumDecla) > 0 AndAlso Length(Me.TxtNumDeclaAnt.Text) = 0 Then
            Me.TxtNumDeclaAnt.Text = Me.MStrNumDecla
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAceptar.Click
        If Me.ComprobarDatosObligatorios Then
            ' Each flag stays an empty string unless its option is checked.
            If Me.RadioComplementaria.Checked Then Me.MStrComp = "C"
            If Me.RadioSustitutiva.Checked Then Me.MStrSustit = "S"
            ' This also runs when no option is checked, so the number returned may be empty.
            Me.MStrNumDecla = Me.TxtNumDeclaAnt.Text
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
