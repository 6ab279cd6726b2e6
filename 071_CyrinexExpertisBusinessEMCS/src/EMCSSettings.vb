' Reads EMCS configuration strings from the tbEMCSCodigos table, plus a mode value from
' EMCSParametro and two fixed labels from ETIQ_General. Every named accessor below passes its own
' name as the key to GetValue. GetValue filters on the system-configuration code type and that
' key, and returns the DescCodigo of the first matching row. The accessors come in triples per
' message code, with a _WSDL suffix, no suffix and a Pruebas suffix. Option Compare Text makes
' string comparisons in this module case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL

Friend Module EMCSSettings

    ''' <summary>
    ''' Builds a new EMCSParametro on each call and converts what its EMCSModoPruebas returns to a
    ''' String with CStr, so callers get text whatever type that method returns.
    ''' </summary>
    Public Function ModoPruebas() As String
        Dim mp As New EMCSParametro

        Return CStr(mp.EMCSModoPruebas())
    End Function

    ''' <summary>
    ''' This and ReceptorMensajeNDEA, like ModoPruebas, skip GetValue and return a fixed label from
    ''' ETIQ_General, so a missing configuration row cannot affect them.
    ''' </summary>
    Public Function IndicadorModoTest() As String

        Return ETIQ_General.INDICADOR_MODO_TEST

    End Function

    Public Function ReceptorMensajeNDEA() As String

        Return ETIQ_General.RECEPTOR_MENSAJE_NDEA

    End Function

    ''' <summary>
    ''' Looks up one row of tbEMCSCodigos by code type and key, where the key must match IDCodigo as
    ''' stored. Nothing is cached in this module, so each accessor call runs AdminData.GetData
    ''' again.
    ''' </summary>
    Public Function GetValue(ByVal key As String) As String
        Dim filter As New Filter
        Dim sSQL As String
        Dim dt As DataTable

        ' Restricting TipoCodigo to ConfiguracionSistema keeps rows of other code types in the
        ' same table from matching the key.
        filter.Add(New FilterItem("TipoCodigo", enumTipoCodigoEMCS.ConfiguracionSistema))
        filter.Add(New FilterItem("IDCodigo", key))
        dt = AdminData.GetData("tbEMCSCodigos", filter)
        ' All three conditions must hold: a table came back, it has at least one row, and the
        ' first row's DescCodigo has nonzero length. If several rows match, only the first is
        ' read, and an empty description is treated the same as a missing row.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 AndAlso Length(dt.Rows(0)("DescCodigo")) > 0 Then
            sSQL = CType(dt.Rows(0)("DescCodigo"), String)
        Else
            ' The message names the key, so a failed call to Ie818VX reports the key Ie818VX in
            ' its text.
            ApplicationService.GenerateError("No está correctamente registrada la clave {0} en el registro de configuración.", key)
        End If

        Return sSQL

    End Function

    ''' <summary>
    ''' From here on, each accessor's key is its own function name spelled exactly, so renaming a
    ''' function without renaming the stored IDCodigo breaks the lookup.
    ''' </summary>
    Public Function ListaDecVX_WSDL() As String
        Return GetValue("ListaDecVX_WSDL")
    End Function

    Public Function ListaDecVX() As String
        Return GetValue("ListaDecVX")
    End Function

    ''' <summary>
    ''' The Pruebas variant reads its own key, so the three entries of a triple can hold different
    ''' values in the table.
    ''' </summary>
    Public Function ListaDecVXPruebas() As String
        Return GetValue("ListaDecVXPruebas")
    End Function

    ''' <summary>
    ''' Rc keys such as Ie118RcVX are separate from plain ones such as Ie118VX further down, and
    ''' each triple needs its own rows if it is called.
    ''' </summary>
    Public Function Ie118RcVX_WSDL() As String
        Return GetValue("Ie118RcVX_WSDL")
    End Function

    Public Function Ie118RcVX() As String
        Return GetValue("Ie118RcVX")
    End Function

    Public Function Ie118RcVXPruebas() As String
        Return GetValue("Ie118RcVXPruebas")
    End Function

    Public Function Ie818RcVX_WSDL() As String
        Return GetValue("Ie818RcVX_WSDL")
    End Function

    Public Function Ie818RcVX() As String
        Return GetValue("Ie818RcVX")
    End Function

    Public Function Ie818RcVXPruebas() As String
        Return GetValue("Ie818RcVXPruebas")
    End Function

    Public Function Ie101RcVX_WSDL() As String
        Return GetValue("Ie101RcVX_WSDL")
    End Function

    Public Function Ie101RcVX() As String
        Return GetValue("Ie101RcVX")
    End Function

    Public Function Ie101RcVXPruebas() As String
        Return GetValue("Ie101RcVXPruebas")
    End Function

    Public Function Ie801RcVX_WSDL() As String
        Return GetValue("Ie801RcVX_WSDL")
    End Function

    Public Function Ie801RcVX() As String
        Return GetValue("Ie801RcVX")
    End Function

    Public Function Ie801RcVXPruebas() As String
        Return GetValue("Ie801RcVXPruebas")
    End Function

    Public Function Ie118VX_WSDL() As String
        Return GetValue("Ie118VX_WSDL")
    End Function

    Public Function Ie118VX() As String
        Return GetValue("Ie118VX")
    End Function

    Public Function Ie118VXPruebas() As String
        Return GetValue("Ie118VXPruebas")
    End Function

    Public Function Ie818VX_WSDL() As String
        Return GetValue("Ie818VX_WSDL")
    End Function

    Public Function Ie818VX() As String
        Return GetValue("Ie818VX")
    End Function

    Public Function Ie818VXPruebas() As String
        Return GetValue("Ie818VXPruebas")
    End Function

    Public Function Ie110RcVX_WSDL() As String
        Return GetValue("Ie110RcVX_WSDL")
    End Function

    Public Function Ie110RcVX() As String
        Return GetValue("Ie110RcVX")
    End Function

    Public Function Ie110RcVXPruebas() As String
        Return GetValue("Ie110RcVXPruebas")
    End Function

    Public Function Ie810RcVX_WSDL() As String
        Return GetValue("Ie810RcVX_WSDL")
    End Function

    Public Function Ie810RcVX() As String
        Return GetValue("Ie810RcVX")
    End Function

    Public Function Ie810RcVXPruebas() As String
        Return GetValue("Ie810RcVXPruebas")
    End Function

    Public Function Ie115VX_WSDL() As String
        Return GetValue("Ie115VX_WSDL")
    End Function

    Public Function Ie115VX() As String
        Return GetValue("Ie115VX")
    End Function

    Public Function Ie115VXPruebas() As String
        Return GetValue("Ie115VXPruebas")
    End Function

    Public Function Ie815VX_WSDL() As String
        Return GetValue("Ie815VX_WSDL")
    End Function

    Public Function Ie815VX() As String
        Return GetValue("Ie815VX")
    End Function

    Public Function Ie815VXPruebas() As String
        Return GetValue("Ie815VXPruebas")
    End Function

    Public Function Ie110VX_WSDL() As String
        Return GetValue("Ie110VX_WSDL")
    End Function

    Public Function Ie110VX() As String
        Return GetValue("Ie110VX")
    End Function

    Public Function Ie110VXPruebas() As String
        Return GetValue("Ie110VXPruebas")
    End Function

    Public Function Ie810VX_WSDL() As String
        Return GetValue("Ie810VX_WSDL")
    End Function

    Public Function Ie810VX() As String
        Return GetValue("Ie810VX")
    End Function

    Public Function Ie810VXPruebas() As String
        Return GetValue("Ie810VXPruebas")
    End Function

    Public Function Ie871VX_WSDL() As String
        Return GetValue("Ie871VX_WSDL")
    End Function

    Public Function Ie871VX() As String
        Return GetValue("Ie871VX")
    End Function

    Public Function Ie871VXPruebas() As String
        Return GetValue("Ie871VXPruebas")
    End Function

    Public Function Ie113VX_WSDL() As String
        Return GetValue("Ie113VX_WSDL")
    End Function

    Public Function Ie113VX() As String
        Return GetValue("Ie113VX")
    End Function

    Public Function Ie113VXPruebas() As String
        Return GetValue("Ie113VXPruebas")
    End Function

    Public Function Ie103RcVX_WSDL() As String
        Return GetValue("Ie103RcVX_WSDL")
    End Function

    Public Function Ie103RcVX() As String
        Return GetValue("Ie103RcVX")
    End Function

    Public Function Ie103RcVXPruebas() As String
        Return GetValue("Ie103RcVXPruebas")
    End Function

    Public Function Ie813VX_WSDL() As String
        Return GetValue("Ie813VX_WSDL")
    End Function

    Public Function Ie813VX() As String
        Return GetValue("Ie813VX")
    End Function

    Public Function Ie813VXPruebas() As String
        Return GetValue("Ie813VXPruebas")
    End Function

    Public Function Ie803RcVX_WSDL() As String
        Return GetValue("Ie803RcVX_WSDL")
    End Function

    Public Function Ie803RcVX() As String
        Return GetValue("Ie803RcVX")
    End Function

    Public Function Ie803RcVXPruebas() As String
        Return GetValue("Ie803RcVXPruebas")
    End Function

    ''' <summary>
    ''' Ie813RcVX and Ie813VX above are distinct keys. Adding a new message code means adding a
    ''' matching triple of rows whose TipoCodigo is ConfiguracionSistema.
    ''' </summary>
    Public Function Ie813RcVX_WSDL() As String
        Return GetValue("Ie813RcVX_WSDL")
    End Function

    Public Function Ie813RcVX() As String
        Return GetValue("Ie813RcVX")
    End Function

    Public Function Ie813RcVXPruebas() As String
        Return GetValue("Ie813RcVXPruebas")
    End Function

End Module
