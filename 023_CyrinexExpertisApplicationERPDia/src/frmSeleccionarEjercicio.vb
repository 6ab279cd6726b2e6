' Dialog that asks for a destination fiscal year and an entry date and returns them to the caller.
' The caller sets both properties before showing it so the controls open prefilled, then reads
' them back after an OK result.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmSeleccionarEjercicio
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Atributos"

  Protected mIDEjercicioDestino As String
  Protected mFechaApunte As Date

#End Region

#Region "Propiedades"

  Public Property IDEjercicioDestino() As String
    Get
      Return Me.mIDEjercicioDestino
    End Get
    Set(ByVal value As String)
      Me.mIDEjercicioDestino = value
    End Set
  End Property
  Public Property FechaApunte() As Date
    Get
      Return Me.mFechaApunte
    End Get
    Set(ByVal value As Date)
      Me.mFechaApunte = value
    End Set
  End Property
#End Region

#Region "Métodos"

#Region "Eventos"

  ''' <summary>
  ''' Skipped in the designer so that only the running form copies the stored values into the
  ''' controls.
  ''' </summary>
  Protected Overridable Sub frmSeleccionarEjercicio_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load

    If Not Me.DesignMode Then
      Me.AdvIDEjercicio.Value = mIDEjercicioDestino
      Me.fwiFechaApunte.Value = FechaApunte
    End If
  End Sub

  ''' <summary>
  ''' Each check stops at the first failure with one message. The date range is inclusive, so a date
  ''' equal to FechaDesde or FechaHasta passes.
  ''' </summary>
  Protected Overridable Function ValidarDatos() As Boolean

    If Length(Me.AdvIDEjercicio.Value) = 0 Then
      ExpertisApp.GenerateMessage("Debe indicar el Ejercicio.")
      Return False
    End If

    If Length(Me.fwiFechaApunte.Value) = 0 Then
      ExpertisApp.GenerateMessage("Debe indicar la Fecha Apunte.")
      Return False
    End If

    ' Both bounds are read from the selected row of the fiscal year control.
    If (Me.fwiFechaApunte.Value > Me.AdvIDEjercicio.SelectedRow("FechaHasta") OrElse _
        Me.fwiFechaApunte.Value < Me.AdvIDEjercicio.SelectedRow("FechaDesde")) Then
      ExpertisApp.GenerateMessage("La fecha del apunte debe pertenecer al Ejercicio contable.")
      Return False
    End If

    Return True
  End Function

  Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdAceptar.Click

    If ValidarDatos() Then
      ' The fields are overwritten only after validation passes, so an invalid or cancelled dialog
      ' leaves the caller's values as they were.
      Me.mIDEjercicioDestino = CType(Me.AdvIDEjercicio.Value, String)
      Me.mFechaApunte = CDate(Me.fwiFechaApunte.Value)
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    End If
  End Sub

  Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdCancelar.Click
    ' Closes without copying the control values into the properties.
    Me.Close()
  End Sub

#End Region

#End Region

End Class
End Namespace
