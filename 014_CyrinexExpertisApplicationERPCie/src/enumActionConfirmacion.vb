''' <summary>
''' The closing steps the confirmation dialog (frmConfirmacion.AbrirConfirmacion) validates, under the
''' closing screen's names; the values are those of General.enumAction, which the dialog reads.
''' </summary>
Public Enum enumActionConfirmacion
    ProponerCierre = General.enumAction.Propuesta
    RealizarCierre = General.enumAction.Cierre
    ContabilizarCierre = General.enumAction.ContabilizarCierre
End Enum
