' Builds an XML document from the rows of data.DtDatos and returns it as UTF-8 bytes. The first
' row whose Tipo is 17 or 23 names the root element. Each remaining top-level row is then handed,
' in order, to the ProcesarBucleGAIAXMLTLR task, which receives the document and its root.
Imports System.Xml
Imports System.Text
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.DataMigration

Partial Public Class FicherosModeloDetalle
    Inherits BusinessHelper

#Region "Task declaration. Do not change this code."

#Region "PrepararModeloGAIAXMLTLR"
    <Task()> Public Shared Function PrepararModeloGAIAXMLTLR(ByVal data As DataPrepararModeloGAIAXMLTLR, ByVal services As ServiceProvider) As Byte()
        'Creación del documento
        Dim objDoc As New XmlDocument

        objDoc.CreateXmlDeclaration("1.0", System.Text.Encoding.UTF8.ToString, Nothing)

        objDoc.AppendChild(objDoc.CreateNode(Xml.XmlNodeType.XmlDeclaration, "", "", ""))

        ''Nombre de la operación (primer nombre de campo)
        Dim adrRuta() As DataRow = data.DtDatos.Select("Tipo = " & 17 & " OR Tipo = " & 23)
        ' If no row has Tipo 17 or 23, adrRuta is empty and indexing it throws.
        Dim strNomOperacion As String = CType(adrRuta(0).Item("NombreCampo"), String)
        ' Creación de la raiz principal
        objDoc.AppendChild(objDoc.CreateNode(Xml.XmlNodeType.Element, "", strNomOperacion, ""))

        ' Only rows with PaginaPadre '0' whose Tipo is outside the listed values are taken, sorted
        ' by Numero, then Pagina, then PaginaPadre, so the root's children are built in that
        ' order.
        Dim adrCampos() As DataRow = data.DtDatos.Select("Tipo <> " & 12 & " AND Tipo <> " & 27 & " AND Tipo <> " & 18 &
                                                            "AND Tipo <> " & 17 & " AND PaginaPadre = '0' AND Tipo <> " & 19 & " AND Tipo <> " & 23 &
                                                            " AND PaginaPadre = '0' AND Tipo <> " & 29, "Numero, Pagina, PaginaPadre")
        For Each adrCampo As DataRow In adrCampos
            ' objDoc.Item looks up the root element by its name.
            Dim objData As New DataProcesarBucleGAIAXMLTLR(objDoc, objDoc.Item(strNomOperacion), adrCampo, data.DtDatos, data.RtReq, Nothing)

            ProcessServer.ExecuteTask(Of DataProcesarBucleGAIAXMLTLR)(AddressOf ProcesarBucleGAIAXMLTLR, objData, services)
        Next

        Dim enc As System.Text.Encoding = System.Text.Encoding.UTF8
        ' GetBytes writes no byte order mark, so the result holds only the document text.
        Dim btResult As Byte() = enc.GetBytes(objDoc.InnerXml)

        Return (btResult)
    End Function
#End Region

#End Region

End Class
