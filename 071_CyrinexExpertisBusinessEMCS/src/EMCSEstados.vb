''' <summary>
''' Result codes the control records (tbDaaControlEMCS.CodigoError) keep: 0 for a message
''' generated or answered without error, -1 for an agency reply with errors.
''' </summary>
Public Enum enumEMCSResultado As Int32
    NoError = 0
    AEATConError = -1
End Enum

''' <summary>A control record whose agency error has no known code.</summary>
Public Enum EMCSEstadoControl As Int32
    NoDefinido = -1
End Enum

''' <summary>
''' Error types (FunctionalError.ErrorType) of the agency's refusal of a receipt certificate.
''' </summary>
Public Enum EMCSMensajesError As Int32
    ArchivoNoTratable = 0
    NoTratadoErroneoDatosEnviados = 1
    ErrorEstructuraFichero = 2
    CabeceraFalta = 3
    CabeceraErrorComprobarNombre = 4
    CabeceraErrorComprobarDatos = 5
    MRNError = 6
    TiposMensajeIncorrectos = 7
    FechaPreparacionFichero = 8
End Enum

''' <summary>
''' Codes a control record keeps for each error type of a receipt certificate: 86 plus the
''' agency's error type (the type 9 the code maps by hand gives 95), 0 for a file not processed.
''' </summary>
Public Enum EMCSEstadoCertifProd As Int32
    Normal = 0
    CertificadoRecepcionErroneo = 87
    ErrorDeEstructuraDelFichero = 88
    ErrorCabeceraFalta = 89
    CabeceraErrorComprobarNombre = 90
    CabeceraErrorComprobarDatos = 91
    MRNError = 92
    TipoDeMensajeError = 93
    FechaPreparacionFichero = 94
End Enum

''' <summary>Kind of DAA (tbDaaCabecera.TipoDAA): received documents are normal ones (0).</summary>
Public Enum enumEMCSTipoDocumento As Int32
    Normal = 0
End Enum

''' <summary>
''' How a DAA is sent (tbDaaCabecera.TipoEnvioDAA), as BdgDAACabecera.enumTipoEnvioDAA: an
''' internal document received before its dispatch is an internal EMCS one.
''' </summary>
Public Enum enumEMCSTipoEnvioDAA As Int32
    Preexpedicion = 0
End Enum

''' <summary>Code types of tbEMCSCodigos this part reads besides BusinessEnum's enumTipoCodigoEMCS.</summary>
Public Enum TipoEMCSCodigo As Int32
    ''' <summary>Three-letter prefixes of the document numbers (GetTipoDocumento).</summary>
    TipoDocumentoEMCS = 11
End Enum
