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
    ' The grape intake's tickets handed to an application object: there is none here, the
    ' report is shown.
    ApplicationObject = NoDestination
End Enum
