Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

''' <summary>
''' Checks the identity documents of many customers, suppliers or invoices at once (the direct
''' update actions of 187): each record's document is checked by its type (enumTipoDocIdent): a NIF
''' by its control character (Comunes.ValidarDocumentoIdentificativo), an intra-community operator's
''' NIF against the European Commission's VIES service; other types are not checked.
''' </summary>
Public Class ValidacionDocumentoIdentificativo

    ''' <summary>
    ''' The records to check: Origen is a table or a SELECT that gives, for each record, its key
    ''' (CampoClave), its document (the first column named Cif...), TipoDocIdentidad and IDPais;
    ''' IDs are the keys chosen, compared as TipoFiltro.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidacionDocumentoIdentificativoMasivo
        Public Origen As String
        Public CampoClave As String
        Public IDs As Object()
        Public TipoFiltro As FilterType

        Public Sub New(ByVal Origen As String, ByVal CampoClave As String, ByVal IDs As Object(), ByVal TipoFiltro As FilterType)
            Me.Origen = Origen
            Me.CampoClave = CampoClave
            Me.IDs = IDs
            Me.TipoFiltro = TipoFiltro
        End Sub
    End Class

    ''' <summary>
    ''' Checks each record chosen. A wrong document is an error of the log whose Elements is the
    ''' record's key (and whose message gives the right form when one follows from it); a document
    ''' found right is a created element of the log (its key and document).
    ''' </summary>
    <Task()> Public Shared Function ValidacionDocumentoIdentificativoMasivo(ByVal data As DataValidacionDocumentoIdentificativoMasivo, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data.IDs Is Nothing OrElse data.IDs.Length = 0 Then Return log

        Dim dt As DataTable = AdminData.GetData(data.Origen, New InListFilterItem(data.CampoClave, data.IDs, data.TipoFiltro))
        Dim campoDoc As String = Nothing
        For Each col As DataColumn In dt.Columns
            If col.ColumnName.StartsWith("Cif", StringComparison.OrdinalIgnoreCase) Then
                campoDoc = col.ColumnName
                Exit For
            End If
        Next

        For Each rw As DataRow In dt.Rows
            Dim id As String = rw(data.CampoClave) & String.Empty
            Dim documento As String = rw(campoDoc) & String.Empty
            Dim idPais As String = rw("IDPais") & String.Empty
            Dim tipo As enumTipoDocIdent = CType(Nz(rw("TipoDocIdentidad"), 0), enumTipoDocIdent)

            Select Case tipo
                Case enumTipoDocIdent.NIF
                    If Length(documento) = 0 Then
                        log.AddError(id, "No tiene NIF.")
                        Continue For
                    End If
                    Dim doc As New DataDocIdentificacion(documento, idPais, Cyrinex.Expertis.Business.BusinessEnum.enumTipoDocIdent.NIF)
                    doc = ProcessServer.ExecuteTask(Of DataDocIdentificacion, DataDocIdentificacion)(AddressOf Comunes.ValidarDocumentoIdentificativo, doc, services)
                    If doc.EsCorrecto Then
                        log.AddCreatedElement(id, documento)
                    ElseIf Length(doc.DocumentoCorrecto) > 0 Then
                        log.AddError(id, "El NIF " & documento & " no es correcto. Debería ser " & doc.DocumentoCorrecto & ".")
                    Else
                        log.AddError(id, "El NIF " & documento & " no es correcto.")
                    End If

                Case enumTipoDocIdent.NIFOperadorIntra
                    If Length(documento) = 0 Then
                        log.AddError(id, "No tiene NIF intracomunitario.")
                        Continue For
                    End If
                    Dim codigoPais As String = Nothing
                    If Length(idPais) > 0 Then
                        Dim dtPais As DataTable = New Pais().SelOnPrimaryKey(idPais)
                        If dtPais.Rows.Count > 0 Then codigoPais = (dtPais.Rows(0)("CodigoISO") & String.Empty).Trim.ToUpper
                    End If
                    Dim numero As String = documento.Replace(" ", String.Empty).Replace("-", String.Empty).Replace(".", String.Empty).ToUpper
                    If Length(codigoPais) = 0 AndAlso numero.Length > 2 Then codigoPais = numero.Substring(0, 2)
                    If Length(codigoPais) > 0 AndAlso numero.StartsWith(codigoPais) Then numero = numero.Substring(codigoPais.Length)

                    Try
                        Dim valido As Boolean
                        Dim nombre As String = Nothing
                        Dim direccion As String = Nothing
                        Using vies As New Servicio_VIES.checkVatService
                            vies.checkVat(codigoPais, numero, valido, nombre, direccion)
                        End Using
                        If valido Then
                            log.AddCreatedElement(id, documento)
                        Else
                            log.AddError(id, "El NIF intracomunitario " & documento & " no figura en el VIES.")
                        End If
                    Catch ex As Exception
                        log.AddError(id, "No se ha podido comprobar el NIF intracomunitario " & documento & " en el VIES: " & ex.Message)
                    End Try
            End Select
        Next

        Return log
    End Function

End Class
