''' <summary>
''' Dialog that turns the user's choice among several options into a fixed program code read from
''' Programa. Load shows or hides three options from BlnAlq, so set it before showing the form.
''' Accept stores the code of the first checked option, or an empty string with a Cancel result if
''' none is checked.
''' </summary>
Public Class FrmInformacionAlquiler

    Private mstrPrograma As String
    ''' <summary>
    ''' Defaults to False, which hides the three options unless BlnAlq is set first.
    ''' </summary>
    Dim MBlnAlq As Boolean = False

    Public ReadOnly Property Programa() As String
        Get
            Programa = mstrPrograma
        End Get
    End Property

    Public WriteOnly Property BlnAlq() As Boolean
        Set(ByVal Value As Boolean)
            MBlnAlq = Value
        End Set
    End Property


    Private Sub FrmInformacionAlquiler_Load(ByVal Length As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpMaquinaria.Visible = MBlnAlq
        OpArticulo.Visible = MBlnAlq
        OpObras.Visible = MBlnAlq

    End Sub

    Private Sub cmdAceptar_Click(ByVal Length As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        mstrPrograma = String.Empty
        ' Checks run in this fixed order, so the earliest checked option wins.
        If OpObras.Checked = True Then
            mstrPrograma = "CONSOB"
        ElseIf OpCartera.Checked = True Then
            mstrPrograma = "CICOCC"
        ElseIf OpArticulo.Checked = True Then
            mstrPrograma = "CIARTALQ"
        ElseIf OpMaquinaria.Checked = True Then
            mstrPrograma = "MNTARN"
        ElseIf OpFacturas.Checked Then
            mstrPrograma = "DFVD"
        ElseIf OpAlbaranes.Checked Then
            mstrPrograma = "EAVD"
        ElseIf OpPedidos.Checked Then
            mstrPrograma = "CPV"
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If

        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal Length As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Programa is not cleared here, so it keeps any code from an earlier accept.
        Me.Close()
    End Sub

End Class
