''' <summary>
''' Numeric is 0, so it is the default when no type is set.
''' </summary>
Public Enum CheckFieldType
    Numeric
    [DateTime]
    [Boolean]
    [Char]
    ' Names the item update screens give their numeric entry column (new price, new order point,
    ' number of labels).
    ClientField = Numeric
    Fix = Numeric
    CheckBox = Numeric
    DoubleType = Numeric
    Campo = Numeric
    Int = Numeric
    ' ... and the companies query's number of labels to print.
    MixedNotSaveReserve = Numeric
    ' ... and the purchase screens' numeric entry columns: copies to print (Text), labels to
    ' print (Number), the new price of an offer line (Txt).
    Text = Numeric
    Number = Numeric
    Txt = Numeric
    ' ... and the stock screens: the new average price typed in (TextField), the shipment lines'
    ' entry columns (Date, Decimal).
    TextField = Numeric
    [Date] = [DateTime]
    [Decimal] = Numeric
    ' ... and the sales invoices' print list (036): the copies to print (Numerica).
    Numerica = Numeric
    ' ... and the fixed assets' capital gains query (037): the amounts typed in (Float).
    Float = Numeric
    ' ... and the work order screens (045): the copies of a label to print (Unknown), the quantities
    ' to take off a structure line (Cantidad); the subcontracting shipment's quantities (058, EditBox).
    Unknown = Numeric
    Cantidad = Numeric
    EditBox = Numeric
    ' ... and the winery's factory situation (005): the quantity made (Currency).
    Currency = Numeric
End Enum
