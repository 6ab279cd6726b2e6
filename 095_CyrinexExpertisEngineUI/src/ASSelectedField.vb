' Pairs a field name with the Windows Forms control it belongs to. Both values are set through the
' constructor or the two properties, and the parameterless constructor leaves both Nothing.
' Instances are the items that ASSelectedFields stores.
Imports System.ComponentModel.Design.Serialization
Imports System.ComponentModel.Design
Imports System.CodeDom


''' -----------------------------------------------------------------------------
''' Project	 : Cyrinex.Expertis.Engine.UI
''' Class	 : SelectedField
''' 
''' -----------------------------------------------------------------------------
Public Class ASSelectedField

    Private mSelectedField As String
    Private mControl As Control


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Stores both arguments as given, without checking them.
    ''' </summary>
    Public Sub New(ByVal SelectedField As String, ByVal Control As Windows.Forms.Control)
        mSelectedField = SelectedField
        mControl = Control
    End Sub

    Public Property SelectedField() As String
        Get
            Return mSelectedField
        End Get
        Set(ByVal Value As String)
            mSelectedField = Value
        End Set
    End Property

    Public Property Control() As Windows.Forms.Control
        Get
            Return mControl
        End Get
        Set(ByVal Value As Windows.Forms.Control)
            mControl = Value
        End Set
    End Property

End Class
