''' <summary>
''' Kind of SILICIE message file written to the log folder: its value gives the file name's prefix
''' (GeneralSilicie.GetNombreFichero: eIALC-, eIALM-, eIHID-, eITAB-, eCEXT-). SilicieServicios shares
''' these values for the services that send entries.
''' </summary>
Public Enum SilicieServicioTipo
    SilicieALC = 1
    SilicieALM = 2
    SilicieHID = 3
    SilicieTAB = 4
    SilicieCEXT = 5
End Enum
