' Fills the cboAñoCompra combo box through CommonMembers.RellenarComboAños when the form's Load
' event fires, with Historico as the year generation mode.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Windows.Forms

Public Class BdgBarrica

    Private Sub BdgBarrica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CommonMembers.RellenarComboAños(Me.cboAñoCompra, 40, False, Global.Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers.enumTipoGeneracionAños.Historico)
    End Sub

End Class
