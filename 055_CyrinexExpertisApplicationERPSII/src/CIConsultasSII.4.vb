' Handles the UI events of a SII query form. Leaving any of the filter controls reapplies the
' filter. Clicking an error column in one of the five state grids shows that row's error text.
' Resizing recomputes the process frame's height from whichever data frames are visible. Text
' comparison mode makes the column-key checks below case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Web
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Framework.Functions
Imports Cyrinex.Expertis.Engine.DM
Partial Public Class CIConsultasSII
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Código generado por el Diseñador de Windows Forms "

#End Region

#Region " Conceptos Generales "

#Region " Eventos de los componentes "

    ''' <summary>
    ''' Validated fires when focus leaves the control after validation succeeds, so the filter is
    ''' reapplied once per edited field.
    ''' </summary>
    Private Sub Filtro_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            cmbEstadoRegistro.Validated, clbFechaExpedicionH.Validated, clbFechaExpedicionD.Validated, txtRazonSocial.Validated
        FiltrarDatos()
    End Sub

#Region " Eventos de los grids "

    Protected Overridable Sub GridEstados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            GridEstadosSIIFE.Click, GridEstadosSIIFR.Click, GridEstadosSIIFI.Click, GridEstadosSIIOI.Click, GridEstadosSIICM.Click

        ' The grid is reached late-bound through sender; a Nothing column means the click landed
        ' outside every column, so nothing happens.
        Dim columnaActual As Janus.Windows.GridEX.GridEXColumn = sender.ColumnFromPoint()
        If Not columnaActual Is Nothing Then
            Select Case CType(sender.HitTest(), Janus.Windows.GridEX.GridArea)
                ' Only clicks in these two grid areas open the error text; other areas are
                ' ignored.
                Case CType(9, Janus.Windows.GridEX.GridArea), CType(13, Janus.Windows.GridEX.GridArea)
                    Select Case columnaActual.Key
                        Case "DescripcionError", "IconoError"
                            MostrarTextoError(CType(sender, Grid))
                    End Select
            End Select

        End If
    End Sub
#End Region

#End Region

    Protected Overridable Sub CIConsultasSII_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The count starts at one for the top filter panel, and each visible frame adds its height
        ' plus 10 spacing. For example, filters 40 and a visible invoice frame 60 with the
        ' counterparty frame hidden give 2 panels and 100, so the height is 120.
        Dim nPaneles As Integer = 1
        Dim nAlto As Integer = Me.pnlFiltrosTop.Height
        If Me.FraDatosFactura.Visible Then
            nPaneles += 1
            nAlto += Me.FraDatosFactura.Height
        End If
        If Me.FraDatosContraparte.Visible Then
            nPaneles += 1
            nAlto += Me.FraDatosContraparte.Height
        End If
        Me.FraDatosProceso.Height = nAlto + 10 * nPaneles
    End Sub

#End Region

End Class
