' Turns a tax agency reply to a cash-collections query into a DataTable for display, and records
' the reply file name on the matching send-control record. TratarRespuestaConsultaCobrosMetalico
' fills a table shaped by GetDtRespuestaCobrosMetalico. It translates identifier types through the
' supplied code list, then returns the table wrapped in the result class. Input and output travel
' in the two serializable nested classes. Option Compare Text makes the string equalities below
' case-insensitive, including the code-list filters and the Modificada check.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII


Public Class ConsultaCobrosMetalico

    ''' <summary>
    ''' Builds the empty schema that every response row is written into. All columns are strings
    ''' except ImporteTotal (Double) and Modificada (Boolean), and any column left unset in a row
    ''' stays DBNull.
    ''' </summary>
    Public Function GetDtRespuestaCobrosMetalico() As DataTable

        Dim dt As New DataTable()
        dt.Columns.Add("EstadoRegistro", GetType(String))
        dt.Columns.Add("CodigoError", GetType(String))
        dt.Columns.Add("DescripcionError", GetType(String))
        dt.Columns.Add("TimestampUltimaModificacion", GetType(String))
        dt.Columns.Add("NIFPresentador", GetType(String))
        dt.Columns.Add("TimestampPresentacion", GetType(String))
        dt.Columns.Add("CSV", GetType(String))
        dt.Columns.Add("ContraparteNIFRepresentante", GetType(String))
        dt.Columns.Add("ContraparteNombreRazon", GetType(String))
        dt.Columns.Add("ContraparteCodigoISO", GetType(String))
        dt.Columns.Add("ContraparteID", GetType(String))
        dt.Columns.Add("ContraparteIDTipo", GetType(String))
        dt.Columns.Add("ImporteTotal", GetType(Double))
        dt.Columns.Add("Modificada", GetType(Boolean))

        Return dt

    End Function

    ''' <summary>
    ''' Returns Nothing when the reply has no Result or the code list is missing or empty. Otherwise
    ''' it stamps the reply file name on the control record and returns one row per returned record.
    ''' </summary>
    Public Function TratarRespuestaConsultaCobrosMetalico(ByVal data As DataTratarRespuestaConsultaCobrosMetalico, ByVal ListaCodigos As DataTable) As DataTratarRespuestaConsultaCobrosMetalicoResult

        If Not data.Result Is Nothing Then

            ' The empty branch lets a null or empty code list fall through to the final Return
            ' Nothing without touching the control record.
            If ListaCodigos Is Nothing OrElse ListaCodigos.Rows.Count = 0 Then
            Else

                Dim ListaErrores_IDLista As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.saNIFValIdEsclR02)
                ' CopyToDataTable raises an exception when no row matches, so the code list must
                ' contain entries for both requested lists.
                Dim dvErrores As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = ListaErrores_IDLista Select c).CopyToDataTable
                Dim ListaIDType_IDLista As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.saIDType)
                Dim dvIDType As DataTable = (From c In ListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = ListaIDType_IDLista Select c).CopyToDataTable
                Dim ControlEnvio As New SIIControlEnvio
                Dim dtSIIControlEnvio As DataTable = ControlEnvio.SelOnPrimaryKey(data.IDSIIControlEnvio)
                ' Only the first row found for the key is updated. If no control record exists,
                ' the file name is not recorded, but the response is still processed.
                If dtSIIControlEnvio.Rows.Count > 0 Then
                    Dim drSIIControlEnvio As DataRow = dtSIIControlEnvio.Rows(0)
                    drSIIControlEnvio.Item("FicheroRecibido") = data.NombreFicheroRespuesta
                    ControlEnvio.Update(dtSIIControlEnvio)
                End If

                Dim dtRespuestaCobrosMetalico As DataTable = GetDtRespuestaCobrosMetalico()

                'Primero copiar la respuesta
                If data.Result.ResultadoConsulta = OpTrascendenciaTributaria.ResultadoConsultaType.ConsultaCorrecta Then

                    For Each Respuesta As OpTrascendenciaTributaria.RegistroRespuestaConsultaCobrosMetalicoType In data.Result.RegistroRespuestaConsultaLRCobrosMetalico

                        Dim dr As DataRow = dtRespuestaCobrosMetalico.NewRow

                        If Not Respuesta.EstadoCobroMetalico Is Nothing Then
                            dr("EstadoRegistro") = Respuesta.EstadoCobroMetalico.EstadoRegistro
                            dr("CodigoError") = Respuesta.EstadoCobroMetalico.CodigoErrorRegistro
                            dr("DescripcionError") = Respuesta.EstadoCobroMetalico.DescripcionErrorRegistro
                            dr("TimestampUltimaModificacion") = Respuesta.EstadoCobroMetalico.TimestampUltimaModificacion
                        End If

                        If Not Respuesta.DatosPresentacion Is Nothing Then
                            ' CSV is written only when it has content, so an empty CSV leaves the
                            ' column DBNull rather than holding an empty string.
                            If Length(Respuesta.DatosPresentacion.CSV) > 0 Then
                                dr("CSV") = Respuesta.DatosPresentacion.CSV
                            End If
                            dr("NIFPresentador") = Respuesta.DatosPresentacion.NIFPresentador
                            dr("TimestampPresentacion") = General.FormatoDateLocal(Respuesta.DatosPresentacion.TimestampPresentacion)
                        End If

                        If Not Respuesta.DatosPresentacion Is Nothing AndAlso Not Respuesta.EstadoCobroMetalico Is Nothing Then
                            ' Concatenating String.Empty turns Nothing into "", so two missing
                            ' timestamps compare equal and give False. A record whose last
                            ' modification time differs from its presentation time gives True.
                            dr("Modificada") = Not ((Respuesta.DatosPresentacion.TimestampPresentacion & String.Empty) = (Respuesta.EstadoCobroMetalico.TimestampUltimaModificacion & String.Empty))
                        End If

                        If Not Respuesta.DatosCobroMetalico Is Nothing Then

                            With Respuesta.DatosCobroMetalico

                                If Not .Contraparte Is Nothing Then
                                    With .Contraparte

                                        dr("ContraparteNIFRepresentante") = .NIFRepresentante
                                        dr("ContraparteNombreRazon") = .NombreRazon

                                        ' Only IDOtroType carries a country code and an ID type;
                                        ' any other Item is stored as the ID unchanged.
                                        If TypeOf .Item Is OpTrascendenciaTributaria.IDOtroType Then
                                            With CType(.Item, OpTrascendenciaTributaria.IDOtroType)
                                                ' The country code is copied only when the reply
                                                ' marks it as specified, otherwise the column stays
                                                ' DBNull.
                                                If .CodigoPaisSpecified Then dr("ContraparteCodigoISO") = .CodigoPais
                                                dr("ContraparteID") = .ID

                                                Dim ListaIDType As List(Of DataRow)
                                                If Not dvIDType Is Nothing Then
                                                    ' Translates the IDType code into a readable
                                                    ' description: an IDType equal to a row's
                                                    ' SIIValorEnum yields that row's DescCodigo, and
                                                    ' with no match the raw IDType is stored.
                                                    ListaIDType = (From p In dvIDType Where Not p.IsNull("SIIValorEnum") AndAlso p("SIIValorEnum") = .IDType Select p).ToList
                                                End If

                                                If Not ListaIDType Is Nothing AndAlso ListaIDType.Count > 0 Then
                                                    dr("ContraparteIDTipo") = ListaIDType(0)("DescCodigo")
                                                Else
                                                    dr("ContraparteIDTipo") = .IDType
                                                End If

                                            End With
                                        Else
                                            dr("ContraparteID") = .Item
                                        End If

                                    End With
                                End If

                                ' The amount passes through the local numeric formatting before it
                                ' is assigned to the Double column.
                                dr("ImporteTotal") = General.FormatoNumericoLocal(.ImporteTotal)

                            End With

                        End If

                        dtRespuestaCobrosMetalico.Rows.Add(dr)

                    Next

                End If

                Dim result As New DataTratarRespuestaConsultaCobrosMetalicoResult
                result.dt = dtRespuestaCobrosMetalico

                Return result
            End If

        End If

        Return Nothing
    End Function

#Region " Clases internas "
    ''' <summary>
    ''' Input bundle holding the control-record key, the reply file name and the deserialized reply.
    ''' Note that the constructor takes the file name before the reply.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarRespuestaConsultaCobrosMetalico

        ''' <summary>
        ''' Primary key used to look up the send-control record that receives the reply file name.
        ''' </summary>
        Public IDSIIControlEnvio As Guid
        Public Result As OpTrascendenciaTributaria.RespuestaConsultaLRCobrosMetalicoType
        Public NombreFicheroRespuesta As String
        Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As OpTrascendenciaTributaria.RespuestaConsultaLRCobrosMetalicoType)
            Me.IDSIIControlEnvio = IDSIIControlEnvio
            Me.Result = Result
            Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        End Sub

    End Class

    <Serializable()> _
        Public Class DataTratarRespuestaConsultaCobrosMetalicoResult
        ''' <summary>
        ''' Holds the table built by TratarRespuestaConsultaCobrosMetalico; it is empty when the
        ''' query result was not ConsultaCorrecta.
        ''' </summary>
        Public dt As DataTable
    End Class

#End Region

End Class
