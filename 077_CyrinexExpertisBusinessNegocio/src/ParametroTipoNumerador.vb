''' <summary>How new fixed-asset elements are numbered (parameter INMOV_AUTO): the code typed by the
''' user, or drawn from a counter.</summary>
Public Enum ParametroTipoNumerador
    MANUAL = 0
    AUTOMATICO = 1
End Enum
