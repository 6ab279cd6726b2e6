' Dialog that collects how many surveys to generate, a date and a survey type, and closes with OK
' only after the user confirms. The caller sets OrigenEncuesta, which builds the confirmation text
' and picks the survey type used to filter the type lookup. So it must be set before the lookup
' runs or Accept is clicked. EncuestasAGenerar presets the count.
Option Compare Text

#Region " Options "

Option Explicit On

#End Region

#Region " Imports "

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.RH.RHEncuesta.infoEncuesta
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

#End Region


Public Class frmGeneraEncuesta
    Inherits FormBase


#Region " Propiedades "

    Public WriteOnly Property EncuestasAGenerar() As Integer
        Set(ByVal Value As Integer)
            txtNumEncuestas.Value = Value
        End Set
    End Property

    Public WriteOnly Property OrigenEncuesta() As enumOrigenEncuesta
        Set(ByVal Value As enumOrigenEncuesta)
            mMensajeConfirmacion = "Se generarán las encuestas según los parámetros indicados." & "|" & _
            "Previamente, se borrarán aquellas Encuestas que coincidan con el Tipo Encuesta, la Fecha"

            ' Each origin finishes the sentence and maps to its satisfaction survey type. Any
            ' other value leaves the text unfinished and mTipoEncuesta unchanged.
            Select Case Value
                Case enumOrigenEncuesta.Cliente
                    mMensajeConfirmacion += " y el Cliente seleccionado. ¿Desea continuar?"
                    mTipoEncuesta = enumRHTipoEncuesta.SatisfaccionCliente

                Case enumOrigenEncuesta.Proveedor
                    mMensajeConfirmacion += " y el Proveedor seleccionado. ¿Desea continuar?"
                    mTipoEncuesta = enumRHTipoEncuesta.SatisfaccionProveedor

                Case enumOrigenEncuesta.Cuenta
                    mMensajeConfirmacion += " y la Cuenta seleccionada. ¿Desea continuar?"
                    mTipoEncuesta = enumRHTipoEncuesta.SatisfaccionCuenta
            End Select
        End Set

    End Property

#End Region

#Region " Atributos "

    Private mMensajeConfirmacion As String
    Private mTipoEncuesta As enumRHTipoEncuesta

#End Region

#Region " Eventos Form "

    Private Sub frmGeneraEncuesta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The date starts at today without a time part.
        cbxFecha.Value = System.DateTime.Today

    End Sub

#End Region

#Region " Eventos Controles "

    Private Sub AdvIDTipoEncuesta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDTipoEncuesta.SetPredefinedFilter

        ' Allowed types are the origin's own type OR General. The outer filter also requires
        ' non-anonymous surveys. For example, with origin Proveedor the lookup offers
        ' SatisfaccionProveedor and General types whose Anonima is False.
        Dim fOrigen As New Filter(FilterUnionOperator.Or)
        fOrigen.Add(New NumberFilterItem("Tipo", CType(mTipoEncuesta, Integer)))
        fOrigen.Add(New NumberFilterItem("Tipo", enumRHTipoEncuesta.General))

        e.Filter.Add(fOrigen)
        e.Filter.Add(New BooleanFilterItem("Anonima", False))

    End Sub

    Private Sub AdvIDTipoEncuesta_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDTipoEncuesta.SelectionChanged

        If e.Selected IsNot Nothing Then
            ' Only the first selected row's Tipo is read, and it is shown as the enum's
            ' description.
            ulTipoEncuesta.Text = CommonMembers.RecuperarDescripcionEnumerado("enumRHTipoEncuesta", CInt(e.Selected.Rows(0).Item("Tipo")))
        End If

    End Sub

    Private Sub AdvIDTipoEncuesta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDTipoEncuesta.Validating

        ' When the lookup is emptied, the description label is cleared too, so it never shows a
        ' stale type.
        If Length(AdvIDTipoEncuesta.Value) = 0 Then
            ulTipoEncuesta.Text = String.Empty
        End If

    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click

        ' Resetting to None keeps the dialog open when a check fails or the user answers No.
        Me.DialogResult = Windows.Forms.DialogResult.None

        ' The count is checked first, then date and type together, so only one warning shows per
        ' click.
        If txtNumEncuestas.Value > 0 Then
            If Length(cbxFecha.Value) > 0 AndAlso _
            Length(AdvIDTipoEncuesta.Value) > 0 Then

                ' The confirmation built by OrigenEncuesta is shown with ControlChars.NewLine
                ' passed alongside it.
                If (ExpertisApp.GenerateMessage(mMensajeConfirmacion, _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, ControlChars.NewLine) = Windows.Forms.DialogResult.Yes) Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If

            Else
                ExpertisApp.GenerateMessage("La Fecha y el Tipo Encuesta son datos obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe de indicar el número de encuestas a generar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub


#End Region

End Class
