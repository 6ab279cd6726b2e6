''' <summary>
''' State of an entry while it is validated and saved (DataAsientoEstado.Estado). An entry that no
''' check has marked is read back by EstadosAsiento.GetEstado with the value -1, so -1 is the
''' state of an entry that passed: Correcto before saving, Ok once saved. The other values are
''' the reasons an entry is rejected; names that callers use for one reason share its value.
''' </summary>
Public Enum ResultadoADDApuntes
    Correcto = -1
    Ok = -1
    Abierto = -1
    Exitoso = -1
    GeneradoOk = -1
    ContabilizadoCorrectamente = -1
    Erroneo = 1
    [Error] = 1
    ErrorADDApunte = 1
    Descuadrado = 2
    Descuadrada = 2
    PeriodoCerrado = 3
    MesCerrado = 3
    FaltaAnalitica = 4
    CodigoAnaliticaNoIntroducido = 4
    DescuadradoAnalitica = 5
    ImporteErroneo = 5
    YaContabilizado = 6
    Apunteya = 6
    Apunteya_ContabilizadoAsiento = 6
    EstadoCerrado = 7
    ErrorPerdidas = 8
    ErrorRestriccion = 9
End Enum

''' <summary>States of an entry as the posting of remittances reads them (see ResultadoADDApuntes).</summary>
Public Enum enumAsientoEstado
    Correcta = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of bills reads them (see ResultadoADDApuntes).</summary>
Public Enum enumEstadoElemento
    eeeEXITO = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of cheques reads them (see ResultadoADDApuntes).</summary>
Public Enum enumContabilizacionResultado
    Success = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of asset disposals reads them (see ResultadoADDApuntes).</summary>
Public Enum enumTipoEstadoAsiento
    Contabilizado = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of concession payments reads them (see ResultadoADDApuntes).</summary>
Public Enum enumCSResultado
    Resultado_OK = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the automatic posting of collections reads them (see ResultadoADDApuntes).</summary>
Public Enum enumPrcContabilizacion
    Correcto = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of collections reads them (see ResultadoADDApuntes).</summary>
Public Enum enumResultado
    ok = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of stock movements reads them (see ResultadoADDApuntes).</summary>
Public Enum enumDiarioEstadoApunte
    Contabilizado = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the opening and regularisation entries read them (see ResultadoADDApuntes).</summary>
Public Enum enumResultContabilizacion
    Contab_OK = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of rental deposits reads them (see ResultadoADDApuntes).</summary>
Public Enum enumDiarioAccionesContables
    Contabilizar = ResultadoADDApuntes.Correcto
End Enum

''' <summary>
''' States of an invoice's entry as the invoice posting reads them: NoContabilizar is an entry that
''' was saved (its invoice is then marked posted), see ResultadoADDApuntes.
''' </summary>
Public Enum enumSituacionAsientoControl
    NoContabilizar = ResultadoADDApuntes.Correcto
End Enum

''' <summary>
''' States of an entry as the posting of returned collections reads them: NoPuedeGrabarCabecera is
''' an entry that was saved, whose collections are then updated (see ResultadoADDApuntes).
''' </summary>
Public Enum EnumAsientosEstado
    NoPuedeGrabarCabecera = ResultadoADDApuntes.Correcto
    ''' <summary>The rental deposits' posting reads an entry not in this state as failed.</summary>
    EST_ERROR = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of treasury movements reads them: Diario, the entry reached the journal (see ResultadoADDApuntes).</summary>
Public Enum ContabilizadoraEnum
    Diario = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of the cash journal reads them: TodoOK, the entry was saved (see ResultadoADDApuntes).</summary>
Public Enum EstadoProcesoContabilizacion
    TodoOK = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of revaluations reads them: Correcto, the entry was saved (see ResultadoADDApuntes).</summary>
Public Enum AsientoEstado
    Correcto = ResultadoADDApuntes.Correcto
End Enum

''' <summary>
''' States of an entry as the posting of depreciation and expenses reads them: SinErrores and
''' Modificada, the entry was saved (see ResultadoADDApuntes).
''' </summary>
Public Enum Estado
    SinErrores = ResultadoADDApuntes.Correcto
    Modificada = ResultadoADDApuntes.Correcto
End Enum

''' <summary>States of an entry as the posting of received bills reads them: ApuntesCorrectos, the entry was saved (see ResultadoADDApuntes).</summary>
Public Enum EstadoContabilizacion
    ApuntesCorrectos = ResultadoADDApuntes.Correcto
End Enum
