Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' How a field of an official or bank file (072 Ficheros, the model's detail rows, column
    ''' TipoDato) is written: padded text (0, 3, 7), zero-filled and signed numbers (1, 2, 4),
    ''' dates, amounts.
    ''' </summary>
    Public Enum EnumTipoCampoDeclaracion
        Cadena
        Numerico
        Numericosigno
        Fecha
        Alfanumerico
        NumericoEDI
        NumericoNaeat
        CadenaEDI
        NumericoNumericoSignoMenos
        NumericoNumericoSignoVacio
        NumericoSignoEspecial
        Importe
        Xml
        TipoTexto
        TipoCodigoPostal
        TipoMoneda
        TipoNumericoSigno
        TipoPorcentaje
        TipoDecimal
        EnumSimboloEspecial
        Nulo = -1
    End Enum

    ''' <summary>The kind of value a template row evaluates to (column TipoDato).</summary>
    Public Enum TiposDatosExpertis
        Cadena
        Numero
        Fecha
        Hora
        AutoIncremental
    End Enum

    ''' <summary>The Mercantile Registry's accounts forms (normal, abbreviated, SME).</summary>
    Public Enum enumTipoCuestionario
        RMNormal
        RMAbreviado
        RMSinCabeceraYAbrev
        RMSinCabeceraYPeque
    End Enum

    ''' <summary>The period a file declares.</summary>
    Public Enum enumFichPeriodoDeclaracion
        Anual
        Trimestral
        PorFecha
        IntervaloFechas
        PorDeclaracion
        DeclaracionesRealizadas
        IVAAnual
        IVADesdeHasta
        Recap
        Tasas
    End Enum

    ''' <summary>The quarter of a quarterly declaration (Trimestre1_4T: all four, the year's summary).</summary>
    Public Enum EnumTrimestreDeclaracion
        Primero = 1
        Segundo = 2
        Tercero = 3
        Cuarto = 4
        Trimestre1_4T = 5
        Trimestre1 = Primero
        Trimestre2 = Segundo
        Trimestre3 = Tercero
        Trimestre4 = Cuarto
    End Enum

    ''' <summary>What ends each line of a flat file (the names the screens use stand for one value).</summary>
    Public Enum enumFichDelimFila
        Ninguno
        Barra
        CRLF
        CR
        LF
        PuntoComa
        Tabulador
        Vacio = Ninguno
        Slash = Barra
        Barra_diagonal_ = Barra
        RetornoCRLF = CRLF
        Retorno_y_avance_de_carro_CR_LF = CRLF
        Retorno = CR
        Retorno_de_carro_CR = CR
        RetornoLF = LF
        NL = LF
        Avance_de_carro_LF = LF
        PuntoYComa = PuntoComa
        Punto_y_coma = PuntoComa
        punto_coma = PuntoComa
        Tabulado = Tabulador
        tab = Tabulador
    End Enum

    ''' <summary>What separates the columns of a delimited file.</summary>
    Public Enum enumFichDelimCol
        Ninguno
        Coma
        PuntoComa
        Barra
        Tabulador
        Pleca
    End Enum

    ''' <summary>What encloses a text column of a delimited file.</summary>
    Public Enum enumFichCalifTexto
        Ninguno
        Comillas
        Apostrofes
    End Enum

    ''' <summary>How an EDI file groups its documents.</summary>
    Public Enum enumFichEDIAgrup
        Ninguno
        AgruAlbaran
        AgruFactura
        AgrupPorCabecera
    End Enum

    ''' <summary>The data type of a node of an XML file's layout.</summary>
    Public Enum enumtbTipoDatosXML
        [String]
        [Integer]
        [Decimal]
        [DateTime]
        Document
    End Enum

End Namespace
