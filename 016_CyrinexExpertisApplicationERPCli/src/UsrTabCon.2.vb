Partial Public Class UsrTabCon
    Inherits System.Windows.Forms.UserControl

#Region " Código generado por el Diseñador de Windows Forms "

#End Region

End Class
