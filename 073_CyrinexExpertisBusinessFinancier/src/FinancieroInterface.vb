' Implements IFinanciero by routing each call through ProcessServer.ExecuteTask to a financial
' routine in FinancieroGeneral, EjercicioContable or DiarioContable. Most members pass the
' caller's data and service provider straight through. CambioCContable first writes the edited
' value into the current row, then decides whether to validate it. The balance, statement and
' delete members receive no provider, so they pack their arguments into one request object and run
' it with a newly created ServiceProvider. Two serializable classes carry the parameters for
' posting and unposting albarán lines.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class FinancieroInterface
    Implements IFinanciero

    Public Sub ComprobarCContable(data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, _
                                  services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                  Implements IFinanciero.ComprobarCContable
        ProcessServer.ExecuteTask(Of BusinessRuleData) _
            (AddressOf FinancieroGeneral.ComprobarCContable, data, services)
    End Sub

    Public Sub FormatoCuentaContable(data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, _
                                     services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                     Implements IFinanciero.FormatoCuentaContable
        ProcessServer.ExecuteTask(Of BusinessRuleData) (AddressOf FinancieroGeneral.FormatoCuentaContable, _
                                                           data, _
                                                            services)
    End Sub

    ''' <summary>
    ''' Returns, as a string, whatever EjercicioContable.Predeterminado yields for the given date.
    ''' </summary>
    Public Function EjercicioPredeterminado(ByVal Fecha As Date, _
                                            services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                            As String Implements IFinanciero.EjercicioPredeterminado
        Return ProcessServer.ExecuteTask(Of Date, String) (AddressOf EjercicioContable.Predeterminado, _
                                       Fecha, _
                                       services)
    End Function

    ''' <summary>
    ''' Same signature and flow as EjercicioPredeterminado, but routed to PredeterminadoB, so the
    ''' two can yield different results for the same date.
    ''' </summary>
    Public Function EjercicioPredeterminadoB(ByVal Fecha As Date, _
                                             services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                             As String Implements IFinanciero.EjercicioPredeterminadoB
        Return ProcessServer.ExecuteTask(Of Date, String) (AddressOf EjercicioContable.PredeterminadoB, _
                                       Fecha, _
                                       services)
    End Function

    Public Sub CambioCContable(data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, _
                               services As Engine.BE.BusinessProcesses.ServiceProvider) _
                               Implements IFinanciero.CambioCContable

        ' The value is stored before the check so that the length test and ComprobarCContable both
        ' see the edited value rather than the old one. When another column is being edited, the
        ' account check still runs if the row already holds an account.
        data.Current.Item(data.ColumnName) = data.Value
        ' When the CContable field has zero length, the check is skipped, so clearing the account
        ' raises no validation here.
        If Length(data.Current.Item("CContable")) > 0 Then
            ProcessServer.ExecuteTask(Of BusinessRuleData) (AddressOf FinancieroGeneral.ComprobarCContable, _
                                                            data, _
                                                            services)
        End If
    End Sub

    ''' <summary>
    ''' ActualizarAnalitica and NuevaAnaliticaLinea take a DataDocRow rather than rule data and
    ''' return nothing, so any effect comes from the called routine.
    ''' </summary>
    Public Sub ActualizarAnalitica(data As Cyrinex.Expertis.Business.General.DataDocRow, _
                                   services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                   Implements IFinanciero.ActualizarAnalitica
        ProcessServer.ExecuteTask(Of DataDocRow) (AddressOf FinancieroGeneral.ActualizarAnalitica, _
                                                  data, _
                                                  services)
    End Sub

    Public Sub NuevaAnaliticaLinea(data As Cyrinex.Expertis.Business.General.DataDocRow, _
                                   services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                   Implements IFinanciero.NuevaAnaliticaLinea
        ProcessServer.ExecuteTask(Of DataDocRow) (AddressOf FinancieroGeneral.NuevaAnaliticaLinea, _
                                                  data, _
                                                  services)
    End Sub

    Public Function AnaliticaCommonBusinessRules(data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, _
                                                 services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                                 As Cyrinex.Expertis.Engine.IPropertyAccessor _
                                                 Implements IFinanciero.AnaliticaCommonBusinessRules
        ' Hands back the IPropertyAccessor produced by
        ' FinancieroGeneral.AnaliticaCommonBusinessRules, letting the caller keep working with the
        ' updated properties.
        Return ProcessServer.ExecuteTask(Of BusinessRuleData, Cyrinex.Expertis.Engine.IPropertyAccessor) (AddressOf FinancieroGeneral.AnaliticaCommonBusinessRules, _
                                                                      data, _
                                                          services)
    End Function

    ''' <summary>
    ''' Works on a plain DataRow rather than BusinessRuleData, so it can run outside a column-change
    ''' rule.
    ''' </summary>
    Public Sub AnaliticaCommonValidateRules(data As System.Data.DataRow, _
                                            services As Engine.BE.BusinessProcesses.ServiceProvider) _
                                            Implements IFinanciero.AnaliticaCommonValidateRules
        ProcessServer.ExecuteTask(Of System.Data.DataRow) (AddressOf FinancieroGeneral.AnaliticaCommonValidateRules, _
                                                           data, _
                                                           services)
    End Sub

    Public Function CuentaSaldo(ByVal IDEjercicio As String, _
                                ByVal IDCContable As String) _
                                As System.Data.DataTable Implements IFinanciero.CuentaSaldo
        ' Builds a filter with a single item that restricts the balance query to the one account
        ' passed in.
        Dim filtro As New Expertis.Engine.Filter
        filtro.Add(New StringFilterItem("IDCContable", IDCContable))

        ' Year, filter and Date.MinValue are bundled into one request object, because ExecuteTask
        ' accepts a single data argument.
        Dim oDataCont As New Financiero.DiarioContable.DataCuentaSaldo(IDEjercicio, filtro, Date.MinValue)
        ' A fresh ServiceProvider is created because this method receives none from its caller.
        Return ProcessServer.ExecuteTask(Of _
                    Financiero.DiarioContable.DataCuentaSaldo, DataTable) _
                    (AddressOf Financiero.DiarioContable.CuentaSaldo, oDataCont, New ServiceProvider)
    End Function

    Public Function ExtractoCuenta(ByVal IDEjercicio As String, _
                                   ByVal IDCContable As String) _
                                   As System.Data.DataTable Implements IFinanciero.ExtractoCuenta

        ' Only the year and account go into the request, with no filter or date;
        ' ExtractoCuentaEjercicio builds the statement from these two values.
        Dim DataCuenta As New Financiero.DiarioContable.DataExtractoCuenta(IDEjercicio, IDCContable)
        Return ProcessServer.ExecuteTask(Of _
                    Financiero.DiarioContable.DataExtractoCuenta, DataTable) _
                    (AddressOf Financiero.DiarioContable.ExtractoCuentaEjercicio, DataCuenta, New ServiceProvider)
    End Function
    ''' <summary>
    ''' The caller's Filter is passed on unchanged, together with the year. The Boolean result is
    ''' returned as DiarioContable.DeleteWhereFilter reports it.
    ''' </summary>
    Public Function DeleteWhere(ByVal IDEjercicio As String, ByVal Filtro As Filter) As Boolean Implements IFinanciero.DeleteWhere
        Dim oDataCont As New DiarioContable.DataDeleteWhereFilter(IDEjercicio, Filtro)
        Return ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean) (AddressOf DiarioContable.DeleteWhereFilter, oDataCont, New ServiceProvider)
    End Function
End Class
<System.Serializable()> _
Public Class DataContabilizarLineasAlbaran

    ''' <summary>
    ''' The empty-array initialiser means the field is never Nothing, even when the constructor
    ''' receives Nothing.
    ''' </summary>
    Public IDLineasAlbaran() As Integer = New Integer() {}
    Public AsientoMultipleObligatorio As Boolean

    Public Sub New(ByVal IDLineasAlbaran() As Integer, Optional ByVal AsientoMultipleObligatorio As Boolean = False)
        ' A Nothing argument leaves the empty default in place, so consumers can loop over the IDs
        ' without a null check.
        If Not IDLineasAlbaran Is Nothing Then Me.IDLineasAlbaran = IDLineasAlbaran
        Me.AsientoMultipleObligatorio = AsientoMultipleObligatorio
    End Sub

End Class

<System.Serializable()> _
Public Class DataDescontabilizarLineasAlbaran
    ''' <summary>
    ''' The table of elements to unpost is stored by reference rather than copied, so later changes
    ''' to it by the caller are visible through this object.
    ''' </summary>
    Public ElementosDescontabilizar As DataTable
    Public DescontaCorreccionesProcesoStocks As Boolean
    ''' <summary>
    ''' Carries the enumContabilizado value supplied by the caller, alongside the flag for
    ''' stock-process corrections.
    ''' </summary>
    Public Contabilizado As enumContabilizado

    Public Sub New(ByVal ElementosDescontabilizar As DataTable, _
                   ByVal DescontaCorreccionesProcesoStocks As Boolean, _
                   ByVal Contabilizado As enumContabilizado)
        Me.ElementosDescontabilizar = ElementosDescontabilizar
        Me.DescontaCorreccionesProcesoStocks = DescontaCorreccionesProcesoStocks
        Me.Contabilizado = Contabilizado
    End Sub


End Class
