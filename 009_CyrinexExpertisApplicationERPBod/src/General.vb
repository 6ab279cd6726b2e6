''' <summary>
''' Holds assembly-wide string aliases for the model types, a second set of report aliases and
''' prefixes for generated PDF files. Callers read these public fields directly through the module
''' without qualifying them. The five report aliases hold the same strings as the matching model
''' aliases, so a report and its model resolve to the same name.
''' </summary>
Friend Module General

    Public cnALIAS_MODELO_55X As String = "BDG55X"
    Public cnALIAS_MODELO_548 As String = "BDG548"
    Public cnALIAS_MODELO_INFOVI As String = "BDGINFOVI"
    Public cnALIAS_MODELO_ENTRADAS_SALIDAS As String = "BDGESVINAGR"
    Public cnALIAS_MODELO_REG_EMBOTELLADO As String = "BDGEMBAGR"
    Public cnALIAS_MODELO_PROC_ELABORACION As String = "BDGPROCEAGR"
    Public cnALIAS_MODELO_MOV_PRODUCTOS As String = "BDGMVTPRAGR"
    Public cnALIAS_MODELO_PRACT_ENOLOGICAS As String = "BDGPRENAGR"

    Public cnALIAS_RPT_MODELO_ENTRADAS_SALIDAS As String = "BDGESVINAGR"
    Public cnALIAS_RPT_MODELO_REG_EMBOTELLADO As String = "BDGEMBAGR"
    Public cnALIAS_RPT_MODELO_PROC_ELABORACION As String = "BDGPROCEAGR"
    Public cnALIAS_RPT_MODELO_MOV_PRODUCTOS As String = "BDGMVTPRAGR"
    Public cnALIAS_RPT_MODELO_PRACT_ENOLOGICAS As String = "BDGPRENAGR"

    Public cnPREFIJO_PDF_MODELO_REG_EMBOTELLADO As String = "LRE"
    Public cnPREFIJO_PDF_MODELO_PROC_ELABORACION As String = "LRPE"
    Public cnPREFIJO_PDF_MODELO_MOV_PRODUCTOS As String = "LMPEPE"
    Public cnPREFIJO_PDF_MODELO_PRACT_ENOLOGICAS As String = "LDPE"

End Module
