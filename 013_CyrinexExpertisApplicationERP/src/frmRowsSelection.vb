''' <summary>
''' Shows rows in a checked list, and each check or uncheck sets the matching row's Visible flag;
''' list positions match array indexes because items are added in order. Setting Rows fills the list
''' with each row's text and visibility while mblnCargando is set, which suppresses refreshing.
''' Later changes refresh the DetailPanel of the CFControl that is the active control of the owner's
''' active form.
''' </summary>
Public Class frmRowsSelection

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub chklRows_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklRows.ItemCheck
        If e.NewValue = CheckState.Checked Then
            mRows(e.Index).Visible = True
        ElseIf e.NewValue = CheckState.Unchecked Then
            mRows(e.Index).Visible = False
        End If

        If Not mblnCargando Then
            If TypeOf DirectCast(Me.Owner.ActiveControl, Form).ActiveControl Is CFControl Then
                DirectCast(DirectCast(Me.Owner.ActiveControl, Form).ActiveControl, CFControl).DetailPanel.Refresh()
            End If
        End If
    End Sub

    Private mRows() As Row
    Private mblnCargando As Boolean

    Public Property Rows() As Row()
        Set(ByVal Value As Row())
            Dim i As Integer

            mblnCargando = True
            mRows = Value
            For i = 0 To mRows.Length - 1
                chklRows.Items.Add(Me.Rows(i).Text, Me.Rows(i).Visible)
            Next
            mblnCargando = False
        End Set
        Get
            Return mRows
        End Get
    End Property

End Class
