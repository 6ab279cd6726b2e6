''' <summary>
''' Edits a CTFOptions object in a dialog. The Options setter loads it into two radio buttons, a
''' Proporcional check box and twelve numeric boxes. The Closed handler copies the controls back
''' into the stored _Options. Editing any box spreads what is left of 100 evenly over the boxes
''' after it.
''' </summary>
Public Class frmOpcionesCTF
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Dim _Options As CTFOptions
    ''' <summary>
    ''' Holds m0 to m11 in index order. MValueChanged requires each box's index to equal the number
    ''' after the first character of its name.
    ''' </summary>
    Private aCtls(0 To 11) As Cyrinex.Expertis.Engine.UI.NumericTextBox


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        aCtls(0) = Me.m0
        aCtls(1) = Me.m1
        aCtls(2) = Me.m2
        aCtls(3) = Me.m3
        aCtls(4) = Me.m4
        aCtls(5) = Me.m5
        aCtls(6) = Me.m6
        aCtls(7) = Me.m7
        aCtls(8) = Me.m8
        aCtls(9) = Me.m9
        aCtls(10) = Me.m10
        aCtls(11) = Me.m11

        Dim i As Integer
        For i = 0 To aCtls.Length - 1
            AddHandler aCtls(i).ValueChanged, AddressOf MValueChanged
        Next


    End Sub

#End Region


    Private Sub rbLineal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLineal.CheckedChanged
        Me.frmLineal.Enabled = Me.rbLineal.Checked
    End Sub

    Public WriteOnly Property Options() As CTFOptions
        Set(ByVal Value As CTFOptions)
            Me._Options = Value
            Me.rbLineal.Checked = Value.lineal
            Me.rbHistorico.Checked = Not Value.lineal
            Dim i As Integer
            For i = 0 To aCtls.Length - 1
                aCtls(i).Value = Value.m(i)
            Next
            Me.Proporcional.Checked = Value.Proporcional
            ' This is set here as well because CheckedChanged only fires when the checked state
            ' actually changes.
            Me.frmLineal.Enabled = Me.rbLineal.Checked
        End Set
    End Property

    Private Sub frmOpcionesCTF_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me._Options.lineal = Me.rbLineal.Checked
        Me._Options.Proporcional = Me.Proporcional.Checked
        Dim i As Integer
        For i = 0 To aCtls.Length - 1
            Me._Options.m(i) = aCtls(i).Value
        Next
    End Sub

    Private Sub MValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The flag keeps its value between calls. Setting the later boxes raises ValueChanged
        ' again, and the flag stops that from recursing.
        Static bLocked As Boolean
        If Not bLocked Then
            bLocked = True
            Me.Proporcional.Checked = False
            Dim nTb As Cyrinex.Expertis.Engine.UI.NumericTextBox
            Dim acum As Double
            Dim restantes, i As Integer
            Dim nMes As Integer
            nTb = CType(sender, Cyrinex.Expertis.Engine.UI.NumericTextBox)
            ' For example, a box named m3 gives 3.
            nMes = CType(nTb.Name.Substring(1), Integer)
            For i = 0 To nMes - 1
                acum += aCtls(i).Value
            Next
            acum += nTb.Value
            acum = 100 - acum
            ' When the earlier boxes already pass 100, the later boxes all become 0.
            If acum < 0 Then acum = 0
            ' Example: m9 is set to 40 and m0 to m8 sum to 30, so acum is 30 and m10 and m11 get
            ' 15 each. Editing m11 gives 0 here, so the loop below never runs.
            restantes = aCtls.Length - 1 - nMes
            For i = nMes + 1 To aCtls.Length - 1
                aCtls(i).Value = acum / restantes
            Next

            bLocked = False
        End If
    End Sub

End Class
