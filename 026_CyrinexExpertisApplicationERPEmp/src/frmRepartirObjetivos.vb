' Dialog that splits a yearly objective into twelve monthly percentages and then runs the CRM
' distribution task with them. The caller must set ConfigRepartirObjetivos before the form loads,
' because Load reads info.Año and the setter fills the twelve month boxes. Editing a month
' rebalances every later month so the total stays at 100. Accepting writes the amount and
' percentages back into the same info object and passes it to
' CRMOperarioObjetivo.RepartirObjetivos.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.UI

#End Region

Public Class frmRepartirObjetivos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        aMeses(0) = m0
        aMeses(1) = m1
        aMeses(2) = m2
        aMeses(3) = m3
        aMeses(4) = m4
        aMeses(5) = m5
        aMeses(6) = m6
        aMeses(7) = m7
        aMeses(8) = m8
        aMeses(9) = m9
        aMeses(10) = m10
        aMeses(11) = m11
        Dim i As Integer
        For i = 0 To aMeses.Length - 1
            ' All twelve boxes share one handler, which works out the month from the control's
            ' name rather than from its array position.
            AddHandler CType(aMeses(i), Janus.Windows.GridEX.EditControls.NumericEditBox).ValueChanged, AddressOf MesesValueChanged
        Next i
    End Sub

#End Region

#Region " Declaraciones "
    Private info As infoRepartirObjetivos
    ''' <summary>
    ''' Index 0 to 11 is the month, and the handler expects box m0 at index 0 through m11 at index
    ''' 11.
    ''' </summary>
    Private aMeses(11) As Engine.UI.NumericTextBox
    ''' <summary>
    ''' Reentrancy guard: the handler sets later months' values, which raises ValueChanged again,
    ''' and this flag turns those nested calls into no-ops.
    ''' </summary>
    Private bEventoManual As Boolean
#End Region

#Region " Propiedades "

    Public WriteOnly Property ConfigRepartirObjetivos() As infoRepartirObjetivos
        Set(ByVal Value As infoRepartirObjetivos)
            info = Value
            Dim j As Integer
            For j = 0 To aMeses.Length - 1
                aMeses(j).Value = Value.Meses(j)
            Next j

        End Set
    End Property

#End Region

#Region " Eventos de la clase "

    Private Sub frmRepartirObjetivos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtAño.Text = info.Año
        Me.chkProporcional.Checked = True
        ' When this raises ValueChanged, the handler spreads the remaining 91.67 over the 11 later
        ' months, giving about 8.33 each.
        m0.Value = 100 / 12
    End Sub

    Private Sub chkProporcional_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProporcional.CheckedChanged
        Dim c As Windows.Forms.Control
        For Each c In fraRepartir.Controls
            ' Every NumericTextBox in the frame is toggled, so checking proportional makes the
            ' month values read-only.
            If c.GetType.FullName = "Cyrinex.Expertis.Engine.UI.NumericTextBox" Then
                CType(c, Engine.UI.NumericTextBox).Enabled = Not chkProporcional.Checked
            End If
        Next
    End Sub

    Private Sub MesesValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim dVEsperado As Double
        Dim i As Integer
        Dim num As Engine.UI.NumericTextBox
        If Not bEventoManual Then
            bEventoManual = True
            num = CType(sender, Engine.UI.NumericTextBox)
            ' A name such as "m7" yields index 7.
            i = CType(num.Name.Substring(1), Integer)

            'Sumo los porcentajes de los meses anteriores y el del mes modificado
            Dim j As Integer
            For j = 0 To i - 1
                dVEsperado += aMeses(j).Value
            Next
            dVEsperado += num.Value

            'Miro que lo que queda hasta 100 sea positivo
            dVEsperado = 100 - dVEsperado
            ' If the earlier months plus this one exceed 100, the later months are left unchanged
            ' and only a warning is shown.
            If dVEsperado < 0 Then
                dVEsperado = 0
                ExpertisApp.GenerateMessage("La suma total de los porcentajes no es 100.")
            Else
                'Y lo reparto entre los meses siguientes
                Dim k As Integer
                Dim iResto As Integer
                ' Example: with m0 to m2 at 10 each and m3 set to 20, the remaining 50 goes to 8
                ' months at 6.25 each. For m11, iResto is 0, but the loop then has no iterations.
                iResto = aMeses.Length - 1 - i
                For k = i + 1 To aMeses.Length - 1
                    aMeses(k).Value = dVEsperado / iResto
                Next
            End If
            bEventoManual = False
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        info.Importe = Me.txtImporte.Value
        Dim j As Integer
        For j = 0 To aMeses.Length - 1
            info.Meses(j) = aMeses(j).Value
        Next j
        ' The task receives the same info object that the caller supplied, now updated.
        ExpertisApp.ExecuteTask(Of infoRepartirObjetivos)(AddressOf CRMOperarioObjetivo.RepartirObjetivos, info)
    End Sub
#End Region

End Class
