' Views a formula in an embedded formula editor and keeps a history submenu of the formulas shown
' in this session. Both AbrirVisorFormulas and the editor's CargarFormula event go through
' CargarFormula. It accepts an ID already in the history, a formula master key, or a type 1
' characteristic that points at a formula. The mFormulasCargadas array is the shared history that
' AddFormulaHistorico grows and rebuilds the menu from. Text comparison makes the Select Case on
' command keys case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Configurador
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.UI.CommandBars

Public Class frmVisorFormulas
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' Holds the IDs already shown. It starts empty, grows by one per new ID and never shrinks. IDs
    ''' found here skip the database lookup in CargarFormula.
    ''' </summary>
    Private mFormulasCargadas() As String = {}

    ''' <summary>
    ''' The form is loaded first so that blnCancel is known. The dialog opens only after a
    ''' successful load, and only when the caller asks for it.
    ''' </summary>
    Public Sub AbrirVisorFormulas(ByVal IDFormula As String, ByVal blnMostrarVisor As Boolean)
        Dim blnCancel As Boolean
        CargarFormula(IDFormula, blnCancel)

        If Not blnCancel AndAlso blnMostrarVisor Then
            Me.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Every failure path sets blnCancel and shows a message. IDFormula may be replaced by a
    ''' characteristic's formula, so the later steps use the resolved ID.
    ''' </summary>
    Private Sub CargarFormula(ByVal IDFormula As String, ByRef blnCancel As Boolean)
        blnCancel = False
        IDFormula = Trim(IDFormula)
        If Length(IDFormula) > 0 Then
            Dim blnFormulaCargada As Boolean = Me.FormulaCargadaPreviamente(IDFormula)

            If Not blnFormulaCargada Then
                Dim objDS As DataTable
                Dim objCarac As DataTable
                Dim objFilter As Filter
                Dim blnValidar As Boolean
                Dim objFormula As New CfgMaestroFormula

                objDS = objFormula.SelOnPrimaryKey(IDFormula)

                ' The ID is not a formula master key, so a characteristic with type 1 is tried
                ' instead; its IDFormula column gives the formula to show.
                If IsNothing(objDS) OrElse objDS.Rows.Count = 0 Then
                    objFilter = New Filter
                    objFilter.Add(New StringFilterItem("IDCaracteristica", IDFormula))
                    objFilter.Add(New NumberFilterItem("TipoCaracteristica", 1))

                    objCarac = New Caracteristica().Filter(objFilter, Nothing, Nothing)

                    If Not IsNothing(objCarac) AndAlso objCarac.Rows.Count > 0 Then
                        blnValidar = Length(objCarac.Rows(0)("IDFormula")) > 0

                        If blnValidar Then
                            IDFormula = CStr(objCarac.Rows(0)("IDFormula"))
                        Else
                            blnCancel = True
                            ExpertisApp.GenerateMessage("Compruebe que la Característica indicada tiene una fórmula asociada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        ' The type 0 query only chooses the message to show. Both outcomes cancel
                        ' the load.
                        objFilter.Clear()
                        objFilter.Add(New StringFilterItem("IDCaracteristica", IDFormula))
                        objFilter.Add(New NumberFilterItem("TipoCaracteristica", 0))

                        objCarac = New Caracteristica().Filter(objFilter, Nothing, Nothing)

                        If Not IsNothing(objCarac) AndAlso objCarac.Rows.Count > 0 Then
                            blnCancel = True
                            ExpertisApp.GenerateMessage("La fórmula indicada es una Característisca de Tipo Valor, no tiene una fórmula asociada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            blnCancel = True
                            ExpertisApp.GenerateMessage("Debe indicar la fórmula a visualizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Else 'La formula está entre las fórmulas validadas
                Me.EditorFormula1.IDFormula = IDFormula
            End If

            If Not blnCancel Then
                Me.EditorFormula1.IDFormula = IDFormula
                ' The formula is cleared before LoadEditor so the editor loads from the new ID.
                ' The description is read only after loading.
                Me.EditorFormula1.Formula = Nothing

                Me.EditorFormula1.LoadEditor()

                Me.ulblIDFormula.Text = IDFormula
                Me.ulblDescFormula.Text = EditorFormula1.DescFormula
            End If
        Else
            blnCancel = True
            ExpertisApp.GenerateMessage("Debe indicar la fórmula a visualizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub UiCommandManager1_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick
        ' cmdVerLeyenda is the only fixed key. Every other key is a history entry whose key is the
        ' formula ID.
        Select Case e.Command.Key
            Case "cmdVerLeyenda"
                Me.EditorFormula1.LoadLeyendaColores()
            Case Else 'Cargar Fórmula del histórico de fórmulas usadas
                ' The formula on screen is recorded before switching. Passing False to the ByRef
                ' flag discards the load result.
                AddFormulaHistorico(Me.ulblIDFormula.Text)
                CargarFormula(e.Command.Key, False)
        End Select
    End Sub

    Public Sub EditorFormula1_CargarFormula(ByVal IDFormula As String) Handles EditorFormula1.CargarFormula
        Me.CargarFormula(IDFormula, False)
    End Sub

    Private Function FormulaCargadaPreviamente(ByVal IDFormula As String) As Boolean
        Dim blnFormulaCargadaPreviamente As Boolean
        If Length(IDFormula) > 0 Then
            If Not IsNothing(mFormulasCargadas) AndAlso mFormulasCargadas.Length > 0 Then
                ' Array.IndexOf uses String.Equals, so this match is case-sensitive regardless of
                ' Option Compare Text.
                If Array.IndexOf(mFormulasCargadas, IDFormula) >= 0 Then
                    blnFormulaCargadaPreviamente = True
                End If
            Else
                blnFormulaCargadaPreviamente = False
            End If
        End If
        Return blnFormulaCargadaPreviamente
    End Function

    Private Sub AddFormulaHistorico(ByVal IDFormula As String)
        ' The submenu is emptied and rebuilt from the whole array on each call.
        Me.UiCommandManager1.Commands("cmdHistoricoFormulas").Commands.Clear()
        IDFormula = Trim(IDFormula)

        If Not IsNothing(mFormulasCargadas) AndAlso mFormulasCargadas.Length > 0 Then
            If Array.IndexOf(mFormulasCargadas, IDFormula) < 0 Then
                ' A bound equal to the old length adds one slot. With 2 entries, ReDim (2) gives 3
                ' elements and the new ID goes to index 2. A duplicate ID is not added again.
                ReDim Preserve mFormulasCargadas(mFormulasCargadas.Length)
                mFormulasCargadas(mFormulasCargadas.Length - 1) = IDFormula
            End If
        Else
            ' With an empty array, bound 0 gives one element for the first ID.
            ReDim Preserve mFormulasCargadas(mFormulasCargadas.Length)
            mFormulasCargadas(mFormulasCargadas.Length - 1) = IDFormula
        End If

        Dim objCommand As Janus.Windows.UI.CommandBars.UICommand
        For i As Integer = 0 To mFormulasCargadas.Length - 1
            objCommand = New Janus.Windows.UI.CommandBars.UICommand
            ' The raw ID is used as the key so that CommandClick can pass it straight to
            ' CargarFormula.
            objCommand.Key = mFormulasCargadas(i)
            objCommand.Text = "Fórmula: " & mFormulasCargadas(i)
            objCommand.CommandType = CommandType.Command
            objCommand.CommandStyle = CommandStyle.TextImage
            Me.UiCommandManager1.Commands("cmdHistoricoFormulas").Commands.Add(objCommand)
        Next
    End Sub

    ''' <summary>
    ''' When the editor unloads a formula, its ID only goes into the history.
    ''' </summary>
    Private Sub EditorFormula1_DescargarFormula(ByVal IDFormula As String) Handles EditorFormula1.DescargarFormula
        Me.AddFormulaHistorico(IDFormula)
    End Sub

End Class
