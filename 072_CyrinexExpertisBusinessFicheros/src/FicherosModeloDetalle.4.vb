' Turns declaration data into either a database request or a Facturae-style XML document, for the
' FicherosModeloDetalle business class. GetCommandParams reads a command text of the form
' Name(arg, arg) and fills each argument either from the declaration request (RtReq) or from the
' first row of FicheroParametros. It returns a stored-procedure DbCommand or a view Filter.
' PrepararModeloXMLFacturae builds the root element, hands each top-level container row to the
' ProcesarBucleXMLFacturae task, and serialises the result to bytes. Option Compare Text makes the
' Select Case matches on placeholder names case-insensitive.
Option Compare Text

Imports System.Xml
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Partial Public Class FicherosModeloDetalle
    Inherits BusinessHelper

    ''' <summary>
    ''' Has no declared return type, so the result is Object: a DbCommand for issConsultaSQL or
    ''' Procedimiento, a Filter for Vista, and Nothing for any other type. Example:
    ''' "Proc([Periodo])" gives SinParentesis 5 and a length of 15 - 6 = 9, so Param is "[Periodo]"
    ''' and the final character is dropped.
    ''' </summary>
    Private Shared Function GetCommandParams(ByVal Comando As String, ByVal TipoComando As enumtbTipoDeclaracion, ByVal RtReq As PlantillaPersonalizadaInfoRequest)

        Dim SinParentesis As Integer = Comando.IndexOf("(") + 1
        Dim Param As String = Comando.Substring(SinParentesis, Comando.Length - (SinParentesis + 1))
        Dim ArParam() As String = Param.Split(",")
        ' Split always returns at least one element, so this branch is entered even when the
        ' parentheses are empty.
        If ArParam.Length > 0 Then
            Select Case TipoComando

                Case enumtbTipoDeclaracion.issConsultaSQL, enumtbTipoDeclaracion.Procedimiento

                    Dim dbCmd As System.Data.Common.DbCommand = AdminData.GetCommand
                    ' The procedure name is everything before the first "(". Arguments become
                    ' parameters in the order they appear in the text.
                    dbCmd.CommandText = Left(Comando, Comando.IndexOf("("))
                    dbCmd.CommandType = System.Data.CommandType.StoredProcedure
                    For Each strTipoParam As String In ArParam
                        If Trim(strTipoParam).IndexOf("[") <> -1 Then
                            Dim ParamCampo As String = Trim(strTipoParam)
                            ' Only these three bracketed names produce a parameter; any other
                            ' bracketed token is skipped without error.
                            Select Case ParamCampo
                                Case "[AñoDeclaracion]"
                                    Dim dbParam1 As System.Data.Common.DbParameter = dbCmd.CreateParameter
                                    dbCmd.Parameters.Add(dbParam1)
                                    dbParam1.ParameterName = "@AñoDeclaracionIVA"
                                    dbParam1.Value = RtReq.AñoDeclaracionIVA
                                    dbParam1.DbType = System.Data.DbType.Int32
                                Case "[NDeclaracion]"
                                    Dim dbParam2 As System.Data.Common.DbParameter = dbCmd.CreateParameter
                                    dbCmd.Parameters.Add(dbParam2)
                                    dbParam2.ParameterName = "@NDeclaracionIVA"
                                    dbParam2.Value = RtReq.NDeclaracionIVA
                                    dbParam2.DbType = System.Data.DbType.Int32
                                Case "[Periodo]"
                                    Dim dbParam3 As System.Data.Common.DbParameter = dbCmd.CreateParameter
                                    dbCmd.Parameters.Add(dbParam3)
                                    dbParam3.ParameterName = "@Periodo"
                                    dbParam3.Value = RtReq.Periodo
                                    dbParam3.DbType = System.Data.DbType.String
                            End Select
                        ElseIf Trim(strTipoParam).IndexOf("{") <> -1 Then
                            ' The value comes from row 0 of FicheroParametros().Filter(), so that
                            ' table must hold at least one row. The column name is the trimmed
                            ' token without its first character.
                            Dim dtParametro As DataTable = New FicheroParametros().Filter()
                            Dim ParamColumna As String = strTipoParam.Trim.Substring(1, strTipoParam.Trim.Length - 1)
                            Dim dbParam As System.Data.Common.DbParameter = dbCmd.CreateParameter
                            dbCmd.Parameters.Add(dbParam)
                            dbParam.ParameterName = "@" & ParamColumna
                            dbParam.Value = dtParametro.Rows(0).Item(ParamColumna)
                            ' DbType follows the runtime type of the stored value. Other types,
                            ' such as Decimal or DBNull, leave the provider's default DbType.
                            If TypeOf dtParametro.Rows(0).Item(ParamColumna) Is Integer Then
                                dbParam.DbType = System.Data.DbType.Int32
                            ElseIf TypeOf dtParametro.Rows(0).Item(ParamColumna) Is String Then
                                dbParam.DbType = System.Data.DbType.String
                            ElseIf TypeOf dtParametro.Rows(0).Item(ParamColumna) Is Double Then
                                dbParam.DbType = System.Data.DbType.Double
                            ElseIf TypeOf dtParametro.Rows(0).Item(ParamColumna) Is DateTime Then
                                dbParam.DbType = System.Data.DbType.Date
                            ElseIf TypeOf dtParametro.Rows(0).Item(ParamColumna) Is Boolean Then
                                dbParam.DbType = System.Data.DbType.Boolean
                            End If
                        End If
                    Next
                    Return dbCmd
                Case enumtbTipoDeclaracion.Vista

                    ' Each argument becomes an Equal condition. The bracketed names map to the
                    ' same request fields as the procedure parameters, but without the "@" prefix.
                    Dim FilParam As Filter = New Filter
                    For Each strTipoParam As String In ArParam
                        If Trim(strTipoParam).IndexOf("[") <> -1 Then
                            Dim ParamCampo As String = Trim(strTipoParam)
                            Select Case ParamCampo
                                Case "[AñoDeclaracion]"
                                    FilParam.Add("AñoDeclaracionIVA", FilterOperator.Equal, RtReq.AñoDeclaracionIVA)
                                Case "[NDeclaracion]"
                                    FilParam.Add("NDeclaracionIVA", FilterOperator.Equal, RtReq.NDeclaracionIVA)
                                Case "[Periodo]"
                                    FilParam.Add("Periodo", FilterOperator.Equal, RtReq.Periodo)
                            End Select
                        ElseIf Trim(strTipoParam).IndexOf("{") <> -1 Then
                            Dim dtParametro As DataTable = New FicheroParametros().Filter()
                            Dim ParamColumna As String = strTipoParam.Trim.Substring(1, strTipoParam.Trim.Length - 1)
                            FilParam.Add(ParamColumna, FilterOperator.Equal, dtParametro.Rows(0).Item(ParamColumna))
                        End If
                    Next
                    Return FilParam

            End Select
        End If

        Return Nothing
    End Function


Public Shared Function ConvertBytesToXml(ByVal s As String) As XmlDocument
Dim DOC As New XmlDocument
' With no resolver, external DTDs and entities referenced by the text are not fetched during
' LoadXml. The input is XML text, not bytes.
DOC.XmlResolver = Nothing
DOC.LoadXml(s.ToString)
Return DOC
End Function


    <Task()> Public Shared Function PrepararModeloXMLFacturae(ByVal data As FicherosModeloDetalle.DataPrepararModeloXMLFacturae, ByVal services As ServiceProvider) As Byte()
        Dim DOC As New XmlDocument
        ' The declaration created here is never attached. The one actually written is appended on
        ' the next line.
        DOC.CreateXmlDeclaration("1.0", Text.Encoding.UTF8.ToString, Nothing)


        DOC.AppendChild(DOC.CreateNode(XmlNodeType.XmlDeclaration, "", "", ""))
        Dim DrCabeceras() As DataRow = data.DtDatos.Select("Tipo = 17")
        ' The first row with Tipo 17 names the root element. If no such row exists, indexing the
        ' empty array throws.
        Dim NCabecera As String = DrCabeceras(0)("NombreCampo")
        DOC.AppendChild(DOC.CreateNode(XmlNodeType.Element, "", NCabecera, ""))

        ' Only rows whose PaginaPadre is '0' are processed here, with types 12, 17, 18 and 19 left
        ' out. The sort puts them in Numero, then Pagina, order, which sets the order of their
        ' output in the document.
        Dim BindingContainers() As DataRow = data.DtDatos.Select("Tipo <> 12 AND Tipo <> 18 AND Tipo <> 17 AND PaginaPadre = '0' AND Tipo <> 19", "Numero, Pagina, PaginaPadre")
        Dim drContainer As DataRow
        For Each drContainer In BindingContainers

            ' Every container is appended under the same root element, found by name through
            ' DOC(NCabecera), and the whole DtDatos table is passed along with each one.
            Dim datosBucle As New FicherosModeloDetalle.DataProcesarBucleXMLFacturae(DOC, DOC(NCabecera), drContainer, data.DtDatos, data.RtReq, data.FilFact, Nothing)
            ProcessServer.ExecuteTask(Of DataProcesarBucleXMLFacturae)(AddressOf ProcesarBucleXMLFacturae, datosBucle, services)
        Next

        Dim Stream As New IO.MemoryStream
        DOC.Save(Stream)
        If Stream.Length >= 0 Then
            ' Save leaves the stream positioned at its end, so it must be rewound before reading.
            ' The check always holds, because Length is never negative.
            Stream.Position = 0
        End If
        ' The array is sized to the exact stream length, and a single Read on the MemoryStream
        ' fills it completely.
        Dim bytes(Stream.Length - 1) As Byte
        Stream.Read(bytes, 0, Stream.Length)
        Return bytes
    End Function

End Class
