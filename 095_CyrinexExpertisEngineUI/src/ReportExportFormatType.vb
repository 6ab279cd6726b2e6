''' <summary>
''' Values are explicit and listed out of order; NoFormat is 0, the default.
''' </summary>
Public Enum ReportExportFormatType
    CrystalReport = 1
    Excel = 4
    HTML32 = 6
    HTML40 = 7
    NoFormat = 0
    PDF = 5
    PortableDocumentFormat = PDF ' 029's electronic invoices' name for PDF
    RTF = 2
    WordForWindows = 3
    ExcelRecord = 8
    ' The purchase order printing's and offers' name for PDF.
    PortableDocFormat = PDF
    ' The offers' mailing dialog (200): no format chosen.
    None = NoFormat
End Enum
