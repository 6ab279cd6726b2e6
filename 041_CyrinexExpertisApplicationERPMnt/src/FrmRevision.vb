' Dialog that collects a revision text, revision date and operator, which the caller reads through
' the read-only properties after DialogResult is OK. Accepting needs at least one field filled;
' otherwise the user confirms whether to cancel.
Option Compare Text
Option Strict On
Option Explicit On 
Imports cyrinex.expertis.Engine.UI
Imports cyrinex.expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Public Class FrmRevision
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    Dim StrRevision As String
    Dim StrOperario As String
    ''' <summary>
    ''' Holds a Date despite its prefix, and keeps its default when no date was picked.
    ''' </summary>
    Dim StrFechaRevision As Date
    Public ReadOnly Property Revision() As String
        Get
            Return StrRevision
        End Get
    End Property

    Public ReadOnly Property FechaRevision() As Date
        Get
            Return StrFechaRevision
        End Get
    End Property

    Public ReadOnly Property Operario() As String
        Get
            Return StrOperario
        End Get
    End Property

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' One non-empty field is enough, so a lone date still returns OK with empty revision text.
        If Length(TxtRevision.Text) <> 0 OrElse Length(ClbFechaRevision.Value) <> 0 OrElse Length(AdvOperario.Value) <> 0 _
            Then
            StrRevision = CType(Nz(TxtRevision.Text, String.Empty), String)
            If Length(ClbFechaRevision.Value) <> 0 Then
                StrFechaRevision = CType(Nz(ClbFechaRevision.Value, String.Empty), Date)
            End If
            ' Stores the operator description label, not the selector value tested above.
            StrOperario = CType(Nz(ulbDescOperario.Text, String.Empty), String)
            Me.DialogResult = DialogResult.OK
        ElseIf ExpertisApp.GenerateMessage("Se cancelará la impresión si no ha rellenado, por lo menos, uno de los tres campos. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
