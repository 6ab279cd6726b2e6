' Dialog that records a new part for one operator: the caller sets DatosParteOper before showing
' it, and the Load handler copies those values into the controls. Accept saves only when both the
' IT operator and the part type are chosen, writing one new row through RHOperarioITDetalle and
' closing with OK. The IT-operator search is limited to the operator passed in.
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmNuevoParte
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public Structure StDatosParteOper
        Dim IDOperario As String
        Dim DescOperario As String
        Dim DateParte As Date
        Dim IDOperarioIT As Integer
        Dim NumParte As Integer
    End Structure

    Private MDatosParte As StDatosParteOper

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because LoadForm and the search filter both read
    ''' MDatosParte. Otherwise they see the structure's default values.
    ''' </summary>
    Public WriteOnly Property DatosParteOper() As StDatosParteOper
        Set(ByVal Value As StDatosParteOper)
            MDatosParte = Value
        End Set
    End Property

    Private Sub LoadForm()
        TxtNumOperario.Text = MDatosParte.IDOperario
        TxtDescOperario.Text = MDatosParte.DescOperario
        AdvOperarioIT.Value = MDatosParte.IDOperarioIT
        ClbFechaParte.Value = MDatosParte.DateParte
    End Sub

    Private Sub SaveData()
        Dim bs As New RHOperarioITDetalle
        Dim dt As DataTable

        ' Only the first row of the table from AddNewForm is filled and passed to Update. NumParte
        ' comes from the caller's data rather than from a control.
        dt = bs.AddNewForm()

        dt.Rows(0).Item("IDOperarioIT") = AdvOperarioIT.Value
        dt.Rows(0).Item("IDTipoParte") = AdvTipoParte.Value
        dt.Rows(0).Item("FechaParte") = ClbFechaParte.Value
        dt.Rows(0).Item("NumParte") = MDatosParte.NumParte

        bs.Update(dt)
    End Sub

    '<----------------------------------------------- Funciones y Sub's de los objetos del Formulario------------------------------------------>

    Private Sub frmNuevoParte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub

    Private Sub AdvOperarioIT_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvOperarioIT.SetPredefinedFilter
        ' Narrows the IT-operator search to records whose IDOperario matches the operator passed
        ' in.
        e.Filter.Add("IDOperario", FilterOperator.Equal, MDatosParte.IDOperario, FilterType.String)
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Dim Aceptar As Boolean
        Dim MsgError As String

        ' If either value is empty, nothing is saved and one of the three messages below is shown.
        If Length(AdvOperarioIT.Value) > 0 AndAlso Length(AdvTipoParte.Value) > 0 Then
            Aceptar = True
        Else
            Aceptar = False
        End If


        If Aceptar Then
            Me.SaveData()
            ' On a modal dialog, setting DialogResult closes it and tells the caller the save ran.
            ' After a failed check, the dialog stays open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            If Length(AdvOperarioIT.Value) = 0 AndAlso Length(AdvTipoParte.Value) = 0 Then
                MsgError = "El Operario IT y el Tipo de Parte son datos obligatorios."
            Else
                If Length(AdvOperarioIT.Value) = 0 Then
                    MsgError = "El Operario IT es un dato obligatorio."
                Else
                    MsgError = "El Tipo de Parte es un dato obligatorio."
                End If
            End If
            ExpertisApp.GenerateMessage(MsgError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
