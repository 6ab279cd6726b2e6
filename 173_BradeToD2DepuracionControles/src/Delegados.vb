''' <summary>
''' Delegate signatures for field-change, field-entry, questionnaire-change, test-run and
''' consistency-rule notifications; only CampoCambiadoInicio lets a handler cancel, through its
''' ByRef flag.
''' </summary>
Public Delegate Sub CampoCambiadoInicio(ByVal campo As String, ByVal valorNuevo As String, ByRef cancel As Boolean)
Public Delegate Sub CampoModificado(ByVal campo As String, ByVal valor As String)
Public Delegate Sub CampoSuscritoAlEntrar(ByVal campo As String)
Public Delegate Sub CuestionarioModificado()
Public Delegate Sub EjecutarElTest()
Public Delegate Sub PasoReglasCoherencia()
