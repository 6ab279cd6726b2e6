''' <summary>
''' Names, widths and positions shared by the check selector and check value columns, plus separator
''' command keys; both columns are 22 wide, the selector at position 0 and the value at 1.
''' </summary>
Public Module ChecksConst


    Public Const UPDATESEPARATORCOMMANDKEY As String = "UpdateSeparator"
    Public Const CHECKFIELDSDEFAULTNAME As String = "CheckField"
    Public Const CHECKVALUECOLUMN As String = "Expertis.CheckValue"
    Public Const CHECKSELECTORCOLUMN As String = "Expertis.Check"
    Public Const CHECKVALUEWIDTH As Integer = 22
    Public Const CHECKSELECTORWIDTH As Integer = 22
    Public Const CHECKSELECTORPOSITION As Integer = 0
    Public Const CHECKVALUEPOSITION As Integer = 1

    Public Const CHECKSEPARATORCOMMANDKEY As String = "CheckSeparator"


End Module
