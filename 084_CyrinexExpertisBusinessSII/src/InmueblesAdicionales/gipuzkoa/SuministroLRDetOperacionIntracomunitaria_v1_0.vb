Namespace InmueblesAdicionales.gipuzkoa

#Region "Modificado para el schema SuministroLRFacturasEmitidas_v1_0"

#End Region

End Namespace
