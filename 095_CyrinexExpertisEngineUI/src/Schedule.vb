Imports Janus.Windows.UI.Tab
Imports System.Windows.Forms
Imports Janus.Windows.CalendarCombo

'''' <summary>
'''' Formulario para la programación de procesos
'''' </summary>
Partial Public Class Schedule

'''' <summary>
'''' Enumerador que indica cual fue la forma en que se
'''' cerró el formulario
'''' </summary>
    Public Enum CloseAction
        ''' <summary>
        ''' Cancel is 0, so a form closed without either button reports Cancel.
        ''' </summary>
        Ok = 1
        Cancel = 0
    End Enum

    Private Const FORMTEXT As String = "Programación del Proceso: "
    Private mClose As CloseAction

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.rdbOneTime.ForeColor = Settings.LabelForeColor
    End Sub

    '''' <summary>
    '''' Botón para cerrar el formlario indicando "OK"
    '''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Set before Close so the result is already recorded when the closing events run.
        Me.mClose = CloseAction.Ok
        Me.Close()
    End Sub

    '''' <summary>
    '''' Botón que se usa para cancelar la programación sin guardar los cambios
    '''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.mClose = CloseAction.Cancel
        Me.Close()
    End Sub

    '''' <summary>
    '''' Controla el evento Enter del Grupo
    '''' </summary>
    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Schedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on Load, after InitializeComponent has created every control.
        ExpertisApp.TraslateForm(Me)
    End Sub

End Class
