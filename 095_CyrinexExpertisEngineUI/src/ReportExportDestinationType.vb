''' <summary>
''' Values are implicit from 0, so NoDestination is the default of an unset field.
''' </summary>
Public Enum ReportExportDestinationType
    NoDestination
    DiskFile
    Mail
    Printer
    ' The purchase offers' name for a file on disk.
    Disk = DiskFile
End Enum
