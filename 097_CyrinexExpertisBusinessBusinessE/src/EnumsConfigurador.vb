Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>What an action of the configurator's structure does with a component line (tbCfgEstructuraAccion.TipoAccion).</summary>
    Public Enum TipoAccion
        Insertar
        Update
        Delete
        ModificarCantidades
    End Enum

    ''' <summary>Whether an action's value is given as it is or by a formula (its TipoValor).</summary>
    Public Enum TipoValorAccion
        enumTipoValor
        enumTipoFormula
    End Enum

    ''' <summary>
    ''' The state of a configuration evaluator: pending (empty) as it is made, a draft while its
    ''' characteristics and conditions change, generated (configured) when its rules are laid out,
    ''' evaluated (calculated) once its values are worked out, and generated into an article.
    ''' </summary>
    Public Enum EnumEstadoEvaluador
        Pendiente = 0
        Vacio = 0
        BorradorEvaluador = 1
        GeneradoEvaluador = 2
        Configurado = 2
        Evaluado = 3
        Calculado = 3
        GenerarArticulo = 4
        Generado = 5
        eFinalizado = 5
    End Enum

    ''' <summary>What a route action of the configurator changes: the operation itself or its times.</summary>
    Public Enum enumObjetoCampoRuta
        CFGRUTAOP
        TIEMPO
    End Enum

    ''' <summary>How a configurable article's characteristic takes its values (its TipoValor): from a list (discrete) or in a range (continuous, which the evaluator's price calls qualitative and prices by its ranges).</summary>
    Public Enum Cfg_TipoValorCaracteristica
        Cualitativa = 1
        Discreta = 0
        Continua = 1
    End Enum

End Namespace
