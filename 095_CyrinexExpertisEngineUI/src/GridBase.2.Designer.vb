Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX
    Implements ICICheck
    Implements ITranslated

End Class
