''' <summary>
''' Shared layout: a rejection-cause grid over OFControlRechazo with OK and Cancel.
''' </summary>
Public Class FrmRechazosBase

End Class
