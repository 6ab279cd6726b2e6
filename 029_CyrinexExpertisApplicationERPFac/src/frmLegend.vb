''' -----------------------------------------------------------------------------
''' Project	 : Expertis.Application.ERP.FactElecCorreo
''' Class	 : frmLegend
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Leyenda explicativa de Factura Electrónica por Correo
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class frmLegend
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
#Region "Eventos del Formulario"

    ''' <summary>
    ''' Pressing Escape closes the legend. Other keys are ignored, so Escape gives the same exit as
    ''' the close button.
    ''' </summary>
    Private Sub frmLegend_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
#End Region

#Region "Métodos Propios"

#End Region

#Region "Eventos del formulario"

    ''' <summary>
    ''' The close button and the Escape handler both end in Me.Close.
    ''' </summary>
    Private Sub BtnCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

#End Region

End Class
