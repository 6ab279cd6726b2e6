''' <summary>
''' Code lists of SILICIE that the program reads (tbBdgSilicieListaCodigos.ExpertisEnum holds the value;
''' BdgSilicieListaCodigos.GetIdLista finds the list by it). Names callers use for one list share its
''' value.
''' </summary>
Public Enum SilicieListaCodigos
    ' A1: product keys (declared product situation)
    Clave = 1
    ListaCodigosLinea = 1
    SilicieListadoCodigosClavesDeclaracionProducto_SITUACION = 1
    ' A2: kinds of movement
    TipoMovimiento = 2
    codigoMovimiento = 2
    ' A3: shortfalls (diferencias de menos)
    DiferenciaMenos = 3
    DifectoMenos = 3
    ' A4: tax regimes
    Regimen = 4
    RegimenSilicie = 4
    ' A5: kinds of operation (processing)
    TipoOperacion = 5
    ' A6: kinds of supporting document
    TipoJustificante = 6
    ' A7: kinds of identity document
    TipoDocumentoIdentificativo = 7
    TipoDocumento = 7
    ' A8: units of measure
    UnidMedida = 8
    UnidadesMedidaCantidades = 8
    ' A9: kinds of container (presentation)
    TipoEnvase = 9
    SilicieListadoCodigosTiposEnvaseTipoPresentacion = 9
    ' A10: reasons for cancelling an entry
    MotivoAnulacion = 10
    ' A11: kinds of entry
    codigoAsiento = 11
    ' A12: simplified invoice keys
    TipoFacturaSimplificadaClave = 12
    ' A13: descriptions of the sale unit (tobacco)
    DescripcionUnidadComplementaria = 13
    ' A14: kinds of address (origin or destination)
    TipoDireccion = 14
End Enum
