Namespace Global.Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' The entities and views of a real operation, as the operation control (005 BdgCtrlOperacion) binds
''' its grids: the header (tbBdgOperacion), its wines (tbBdgOperacionVino: origin and destination lines,
''' told apart by Destino), the materials, labour, centres and sundries of the whole operation
''' (tbBdgOperacionMaterial/MOD/Centro/Varios, with the material's lots) and those charged to each
''' destination wine (the wine's own lines: tbBdgVinoMaterial/MOD/Centro/Varios, the material's lots
''' and the wine's analyses).
''' </summary>
Public NotInheritable Class OPERACION_REAL
    Private Sub New()
    End Sub

    Public Const Operacion As String = "BdgOperacion"
    Public Const OperacionVino As String = "BdgOperacionVino"
    Public Const OperacionMaterial As String = "BdgOperacionMaterial"
    Public Const OperacionMaterialLote As String = "BdgOperacionMaterialLote"
    Public Const OperacionMOD As String = "BdgOperacionMOD"
    Public Const OperacionCentro As String = "BdgOperacionCentro"
    Public Const OperacionVarios As String = "BdgOperacionVarios"
    Public Const OperacionVinoMaterial As String = "BdgVinoMaterial"
    Public Const OperacionVinoMaterialLote As String = "BdgVinoMaterialLote"
    Public Const OperacionVinoMOD As String = "BdgVinoMOD"
    Public Const OperacionVinoCentro As String = "BdgVinoCentro"
    Public Const OperacionVinoVarios As String = "BdgVinoVarios"
    Public Const OperacionVinoAnalisis As String = "BdgVinoAnalisis"
    Public Const OperacionVinoVariable As String = "BdgVinoVariable"

    Public Const View_OperacionVinoOrigen As String = "frmBdgOperacionVinoOrigen"
    Public Const View_OperacionVinoDestino As String = "frmBdgOperacionVinoDestino"
    Public Const View_OperacionMaterial As String = "frmBdgOperacionGlobalMaterial"
    Public Const View_OperacionMaterialLote As String = "frmBdgOperacionGlobalMaterialLote"
    Public Const View_OperacionMOD As String = "frmBdgOperacionGlobalMOD"
    Public Const View_OperacionCentro As String = "frmBdgOperacionGlobalCentro"
    Public Const View_OperacionVarios As String = "frmBdgOperacionGlobalVarios"
    Public Const View_OperacionVinoMaterial As String = "frmBdgOperacionVinoMaterial"
    Public Const View_OperacionVinoMaterialLote As String = "frmBdgOperacionVinoMaterialLote"
    Public Const View_OperacionVinoMOD As String = "frmBdgOperacionVinoMOD"
    Public Const View_OperacionVinoCentro As String = "frmBdgOperacionVinoCentro"
    Public Const View_OperacionVinoVarios As String = "frmBdgOperacionVinoVarios"
    Public Const View_OperacionVinoAnalisis As String = "frmBdgOperacionVinoAnalisis"
    Public Const View_OperacionVinoVariable As String = "frmBdgOperacionVinoVariable"
End Class

''' <summary>
''' The entities and views of a planned operation: the header (tbBdgOperacionPlan), its wines
''' (tbBdgOperacionVinoPlan, origin and destination lines told apart by Destino), the materials, labour,
''' centres and sundries of the whole operation (tbBdgOperacionPlanMaterial/MOD/Centro/Varios, with the
''' material's lots) and those of each destination line (tbBdgOperacionVinoPlanMaterial/MOD/Centro/Varios,
''' with the material's lots). Planned operations keep no analyses.
''' </summary>
Public NotInheritable Class OPERACION_PREVISTA
    Private Sub New()
    End Sub

    Public Const Operacion As String = "BdgOperacionPlan"
    Public Const OperacionVino As String = "BdgOperacionVinoPlan"
    Public Const OperacionMaterial As String = "BdgOperacionPlanMaterial"
    Public Const OperacionMaterialLote As String = "BdgOperacionPlanMaterialLote"
    Public Const OperacionMOD As String = "BdgOperacionPlanMOD"
    Public Const OperacionCentro As String = "BdgOperacionPlanCentro"
    Public Const OperacionVarios As String = "BdgOperacionPlanVarios"
    Public Const OperacionVinoMaterial As String = "BdgOperacionVinoPlanMaterial"
    Public Const OperacionVinoMaterialLote As String = "BdgOperacionVinoPlanMaterialLote"
    Public Const OperacionVinoMOD As String = "BdgOperacionVinoPlanMOD"
    Public Const OperacionVinoCentro As String = "BdgOperacionVinoPlanCentro"
    Public Const OperacionVinoVarios As String = "BdgOperacionVinoPlanVarios"

    Public Const View_OperacionVinoOrigen As String = "frmBdgOperacionVinoPlanOrigen"
    Public Const View_OperacionVinoDestino As String = "frmBdgOperacionVinoPlanDestino"
    Public Const View_OperacionMaterial As String = "frmBdgOperacionPlanMaterial"
    Public Const View_OperacionMaterialLote As String = "frmBdgOperacionPlanMaterialLote"
    Public Const View_OperacionMOD As String = "frmBdgOperacionPlanMOD"
    Public Const View_OperacionCentro As String = "frmBdgOperacionPlanCentro"
    Public Const View_OperacionVarios As String = "frmBdgOperacionPlanVarios"
    Public Const View_OperacionVinoMaterial As String = "frmBdgOperacionVinoPlanMaterial"
    Public Const View_OperacionVinoMaterialLote As String = "frmBdgOperacionVinoPlanMaterialLote"
    Public Const View_OperacionVinoMOD As String = "frmBdgOperacionVinoPlanMOD"
    Public Const View_OperacionVinoCentro As String = "frmBdgOperacionVinoPlanCentro"
    Public Const View_OperacionVinoVarios As String = "frmBdgOperacionVinoPlanVarios"
End Class

End Namespace
