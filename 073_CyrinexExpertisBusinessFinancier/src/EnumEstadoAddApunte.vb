''' <summary>
''' States of an entry as the journal's entry screen (023 AsientoNuevo) reads them after saving (see
''' ResultadoADDApuntes): an entry held back to be kept later (MantenerAposteriori), whose lines the
''' screen deletes from the journal and keeps on the form. No check of the posting sets it, so any
''' state the checks set is a rejection the screen lists.
''' </summary>
Public Enum EnumEstadoAddApunte
    enumEAAMantenerAposteriori = 10
End Enum
