''' <summary>
''' Fixed labels of the EMCS messages and files: the date formats of the message identifiers and
''' of the XML dates and times, the extension and suffixes of the files written, the delimiters of
''' a delivery address held in one text ("street, postcode - town"), the test marker sent in the
''' Test attribute and the agency's receiver of the messages.
''' </summary>
Public Module ETIQ_General
    ''' <summary>Identifier of a message: date and time down to the millisecond (yyyyMMddHHmmssfff).</summary>
    Public Const FORMATO_FECHA_ID As String = "yyyyMMddHHmmssfff"
    ''' <summary>Identifier of a file name: the same digits, with no separator the file system refuses.</summary>
    Public Const FORMATO_FECHA_ID_NS As String = "yyyyMMddHHmmssfff"
    Public Const FORMATO_FECHA As String = "yyyy-MM-dd"
    Public Const FORMATO_HORA As String = "HH:mm:ss"
    Public Const EXT As String = ".xml"
    Public Const RESPUESTA As String = "_RESPUESTA"
    Public Const CANCEL_DAA As String = "-CANCEL-"
    Public Const CAMBIODEST_DAA As String = "-CD-"
    Public Const PERDIDASEXCESOS_DAA As String = "-PE-"
    Public Const DELIMITADOR_DIRECCION As String = ","
    Public Const DELIMITADOR_COD_POSTAL_POBLACION As String = " - "
    Public Const INDICADOR_MODO_TEST As String = "1"
    Public Const RECEPTOR_MENSAJE_NDEA As String = "NDEA.ES"
End Module
