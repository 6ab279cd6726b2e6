' Shows a dialog where the user confirms or chooses the final article for an article that has
' manufacturing-order generation enabled. The caller sets IDArticulo and IDArticuloFinal before
' showing the form. On load, the form puts the current final article into the search box, looks up
' its description and builds the prompt text. OK requires a non-empty selection, writes it back to
' IDArticuloFinal and returns DialogResult.OK. Cancel returns DialogResult.Cancel and leaves the
' property unchanged.
Option Strict Off
Option Explicit On

Public Class frmArticuloFinal
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Used only to build the prompt text, and the form never changes it.
    ''' </summary>
    Private mIDArticulo As String
    Public Property IDArticulo() As String
        Get
            Return mIDArticulo
        End Get
        Set(ByVal Value As String)
            mIDArticulo = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the caller's preselected final article on entry, and after OK it holds the code the
    ''' user picked, so callers read it back only when ShowDialog returns OK.
    ''' </summary>
    Private mIDArticuloFinal As String
    Public Property IDArticuloFinal() As String
        Get
            Return mIDArticuloFinal
        End Get
        Set(ByVal Value As String)
            mIDArticuloFinal = Value
        End Set
    End Property

    Private Sub FrmArticuloFinal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable

        AdvArticuloFinal.Text = mIDArticuloFinal

        If Len(mIDArticuloFinal) > 0 Then
            ' Fetches the description by primary key, and if no row comes back, the description
            ' label keeps whatever text it already had.
            dt = New Cyrinex.Expertis.Business.Negocio.Articulo().SelOnPrimaryKey(mIDArticuloFinal)
            If dt.Rows.Count > 0 Then
                ulArticuloFinal.Text = CStr(dt.Rows(0)("DescArticulo"))
            End If
        End If

        LblPrompt.Text = "El artículo " & Cyrinex.Expertis.Engine.Global.Quoted(mIDArticulo) & _
            " tiene habilitada la opción de generar órdenes de fabricación"


        ' For example, with IDArticulo "A1" and IDArticuloFinal "F1", the first sentence ends
        ' "para el artículo final" followed by F1 quoted.
        If Len(mIDArticuloFinal) > 0 Then
            LblPrompt.Text &= " para el artículo final " & Cyrinex.Expertis.Engine.Global.Quoted(mIDArticuloFinal) & "."
        Else
            LblPrompt.Text &= " para un artículo final."
        End If
        LblPrompt.Text &= vbCrLf & _
            "Para que continue la actualización es necesario seleccionar un artículo final o confirmar el que ya existe."

    End Sub

    Private Sub AdvArticuloFinal_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticuloFinal.SelectionChanged
        ' Takes the description from the first selected row, so the selection must hold at least
        ' one row.
        ulArticuloFinal.Text = CStr(e.Selected.Rows(0)("DescArticulo"))
    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOk.Click
        ' An empty search box keeps the dialog open, shows a warning and puts focus back on the
        ' search box.
        If Len(AdvArticuloFinal.Text) > 0 Then
            mIDArticuloFinal = AdvArticuloFinal.Text
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Artículo es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AdvArticuloFinal.Focus()
        End If
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
