''' <summary>
''' Holds the names of the database views used for SII received invoices: header views for
''' submissions, modifications and queries, plus the record, cancellation, breakdown, ISP and
''' special-regime views.
''' </summary>
Public Module FRAS_RECIBIDAS_VIEWS
	Public CabeceraAltas As String = "vSIICabeceraAltas"
	Public CabeceraModif As String = "vSIICabeceraModificaciones"
	Public CabeceraConsultaSII As String = "vSIICabeceraConsultaSII"

	Public RegistrosDeclarar As String = "vSIIFR"
	Public BajaSII As String = "vSIIFRBajaSII"
	Public DesgloseIVADUA As String = "vSIIFRDesgloseIVADUA"
	Public DesgloseIVA As String = "vSIIFRDesgloseIVA"
	Public ISP As String = "vSIIFRISP"
	Public ClavesRegimenEspecial As String = "vSIIFRClavesRegEspecial"
End Module
