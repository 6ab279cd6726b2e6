Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BdgSilicieAsientoDetalle
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Se definen como protegidas para que se puedan utilizar en los forms que heredan
    'y asi saber en el formulario padre el estado del formulario hijo
    Protected mGotoRecord As Boolean
    ''' <summary>
    ''' Booleans start as False until something assigns them.
    ''' </summary>
    Protected mLoadGotoRecord As Boolean
    Protected mRegistroGuardado As Boolean
    Protected mMakeBinding As Boolean
    ''' <summary>
    ''' The strings are Nothing until assigned. Option Compare Text is set for this file only, so =
    ''' on these strings is case-insensitive here but may not be in other files of the same class.
    ''' With =, Nothing equals an empty string.
    ''' </summary>
    Protected mSYNOLOR As String
    Protected mIDModelo As String
    ''' <summary>
    ''' Until assigned, this holds the enum's zero value.
    ''' </summary>
    Protected mIDClasificacionModelo As Cyrinex.Expertis.Business.BodegaModelos.enumBdgClasificacionModelo

End Class
