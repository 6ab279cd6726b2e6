' Holds shared appearance defaults (colors and fonts) and the numeric and date format strings that
' forms such as the splash dialog read when styling their controls. Every member is a public,
' mutable shared field that is initialised once, the first time the class is used.
Imports system.globalization

Public Class Settings
    Public Shared GotFocusColor As Color = Color.FromArgb(CInt(CType(&HFF, Byte)), CInt(CType(&HFF, Byte)), CInt(CType(&HE1, Byte)))
    Public Shared TextBoxBackColor As Color = Color.White
    Public Shared FlatBorderColor As Color = Color.FromArgb(CInt(CType(&H7D, Byte)), CInt(CType(&H9F, Byte)), CInt(CType(&HBE, Byte)))
    Public Shared TextBoxFont As Font = New Font("Verdana", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

    Public Shared UnderLineLabelFont As Font = New Font("Verdana", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public Shared UnderLineLabelBackColor As Color = Color.Transparent

    Public Shared LabelForeColor As Color = Color.FromArgb(CInt(CType(96, Byte)), CInt(CType(96, Byte)), CInt(CType(80, Byte)))
    Public Shared LabelFont As Font = New Font("Verdana", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Public Shared LabelBackColor As Color = Color.Transparent

    Public Shared FormBackColor As Color = Color.FromArgb(CInt(CType(238, Byte)), CInt(CType(238, Byte)), CInt(CType(238, Byte)))
    Public Shared TabsBackColor As Color = Color.FromArgb(CInt(CType(255, Byte)), CInt(CType(251, Byte)), CInt(CType(255, Byte)))

    ''' <summary>
    ''' Grouped numbers keep at least two and at most eight decimals. In a culture with comma
    ''' grouping and dot decimals, 1234.5 gives 1,234.50 and 0.123456789 gives 0.12345679.
    ''' </summary>
    Public Shared NumericFormat As String = "#,0.00######"
    ''' <summary>
    ''' The pattern is read from the current culture once, when the type initialises, so a later
    ''' change of culture is not reflected here.
    ''' </summary>
    Public Shared ShortDate As String = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern

    Public Shared ShortTime As String = CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
    ''' <summary>
    ''' This combined pattern uses ShortTime, which holds the long time pattern, so it includes
    ''' seconds wherever that culture's long time pattern has them.
    ''' </summary>
    Public Shared [DateTime] As String = ShortDate & " " & ShortTime
End Class
