' Collects a date and, when shown, an accounting exercise, and hands them to the caller through
' properties. Callers set Fecha, TextoFecha and VisibleEjercicio before showing the form and read
' Fecha and Ejercicio after it closes. Accept sets DialogResult.OK only when VerificarDatos
' passes, so invalid input keeps the form open.
Option Compare Text
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.Windows.Forms

Public Class frmNuevaFecha

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Property Fecha() As Date
        Get
            Return ClbFecha.Value
        End Get
        Set(ByVal Value As Date)
            ClbFecha.Value = Value
        End Set
    End Property

    Public ReadOnly Property Ejercicio() As String
        Get
            Return AdvIdEjercicio.Value
        End Get
    End Property

    ''' <summary>
    ''' Hiding these controls also turns off every exercise check in VerificarDatos, because those
    ''' checks test AdvIdEjercicio.Visible.
    ''' </summary>
    Public WriteOnly Property VisibleEjercicio() As Boolean
        Set(ByVal Value As Boolean)
            Me.AdvIdEjercicio.Visible = Value
            Me.LblIdEjercicio.Visible = Value
            Me.ULblIdEjercicio.Visible = Value
        End Set
    End Property

    Public WriteOnly Property TextoFecha() As String
        Set(ByVal Value As String)
            Me.LblTextoFecha.Text = Value
            ' Moves the date control 20 units past the label's right edge so that a longer caption
            ' does not overlap it.
            Me.ClbFecha.Left = Me.LblTextoFecha.Right + 20
        End Set
    End Property

    Private Function VerificarDatos() As Boolean

        If Length(ClbFecha.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca la Fecha.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If Me.AdvIdEjercicio.Visible AndAlso Length(Me.AdvIdEjercicio.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar un ejercicio", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The date must fall within the exercise row's FechaDesde to Fechahasta range, inclusive
        ' at both ends.
        If AdvIdEjercicio.Visible Then
            Dim oBE As New EjercicioContable
            Dim dtEjercicio As DataTable = oBE.SelOnPrimaryKey(AdvIdEjercicio.Value)
            If Not dtEjercicio Is Nothing AndAlso dtEjercicio.Rows.Count > 0 Then
                If ClbFecha.Value < dtEjercicio.Rows(0)("FechaDesde") OrElse ClbFecha.Value > dtEjercicio.Rows(0)("Fechahasta") Then
                    ExpertisApp.GenerateMessage("El Ejercicio no se corresponde con la Fecha introducida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Else
                ' Reached when no row is found for the entered exercise key.
                ExpertisApp.GenerateMessage("El Ejercicio Contable |  no existe", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.AdvIdEjercicio.Text)
                Return False
            End If
        End If

        Return True


    End Function

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' On failure, DialogResult is left unset, so the user can correct the input without the
        ' form closing.
        If VerificarDatos() Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Closes without running validation, so values read afterwards may be unchecked.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
