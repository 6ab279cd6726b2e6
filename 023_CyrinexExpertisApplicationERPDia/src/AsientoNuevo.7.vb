' Imports journal entries from an Excel workbook into this form. GetDatosExcel asks for a file
' through GetFicheroExcel and loads the "DiarioContable" sheet into a DataTable.
' PrepararApuntesExcel turns that table into one DataApunte per entry number, with any cost or
' management centre lines attached as DataApunteAnalitica. ImportarAnaliticaExcel then writes one
' DataApunte's centre lines into the form's Analitica table under a provisional entry id.
' PrepararApuntesExcel fills mIDCentroCostePred and mIDCentroGestionPred, and
' ImportarAnaliticaExcel reads the latter, so it should run first. Option Compare Text makes
' string comparisons here case-insensitive, so an extension such as ".XLSX" still matches.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class AsientoNuevo
        Inherits FormBase
#Region "Variables Miembro"

#End Region


#Region " Importar Excel "
        ''' <summary>
        ''' Holds one imported entry line built from the first sheet row of its entry number;
        ''' Analitica stays Nothing until AddRegAnalitica is first called.
        ''' </summary>
        Class DataApunte
            Public IDEjercicio As String
            Public FechaApunte As Date
            Public IDCContable As String
            Public DescApunte As String
            Public ImpDebeA As Double
            Public ImpHaberA As Double
            Public IDTipoApunte As Integer
            Public Analitica As List(Of DataApunteAnalitica)

            Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As Integer, ByVal IDCContable As String, ByVal DescApunte As String, ByVal ImpDebeA As Double, ByVal ImpHaberA As Double)
                Me.IDEjercicio = IDEjercicio
                Me.FechaApunte = FechaApunte
                Me.IDCContable = IDCContable
                Me.IDTipoApunte = IDTipoApunte
                Me.DescApunte = DescApunte
                Me.ImpDebeA = ImpDebeA
                Me.ImpHaberA = ImpHaberA
            End Sub

            ''' <summary>
            ''' Creates the list lazily, so callers must test Analitica for Nothing instead of
            ''' relying on an empty list.
            ''' </summary>
            Public Sub AddRegAnalitica(ByVal data As DataApunteAnalitica)
                If Analitica Is Nothing Then
                    Analitica = New List(Of DataApunteAnalitica)
                End If
                Analitica.Add(data)
            End Sub
        End Class

        ''' <summary>
        ''' One centre distribution line, with an amount that is always positive-signed as read from
        ''' the sheet; ImportarAnaliticaExcel adjusts the sign.
        ''' </summary>
        Class DataApunteAnalitica
            Public IDCentroCoste As String
            Public IDCentroGestion As String
            Public ImporteAnaliticaA As Double


            Public Sub New(ByVal IDCentroCoste As String, ByVal IDCentroGestion As String, ByVal ImporteAnaliticaA As Double)
                Me.IDCentroCoste = IDCentroCoste
                Me.IDCentroGestion = IDCentroGestion
                Me.ImporteAnaliticaA = ImporteAnaliticaA
            End Sub
        End Class

        Protected Overridable Function PrepararApuntesExcel(ByVal dtExcel As DataTable) As List(Of DataApunte)
            ' The Boolean result decides whether centre defaults are loaded here and whether
            ' centre columns are read from the rows below.
            Dim tieneAnalitica As Boolean = GestionarAnaliticaExcel(dtExcel)
            If tieneAnalitica Then
                Dim oParametro As New Parametro
                mIDCentroCostePred = oParametro.CCostePredet
                Dim dataCG As New Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo
                ' The user's own management centre wins; the parameter default is used only when
                ' the user has none.
                dataCG = ExpertisApp.ExecuteTask(Of Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo, Business.Negocio.UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf Business.Negocio.UsuarioCentroGestion.ObtenerUsuarioCentroGestion, dataCG)
                mIDCentroGestionPred = dataCG.IDCentroGestion
                If Length(mIDCentroGestionPred) = 0 Then
                    mIDCentroGestionPred = oParametro.CGestionPredet
                End If
            End If

            Dim Asientos As New List(Of DataApunte)


            ' Rows without a date or account, or whose debit and credit are both null or zero, are
            ' skipped. For example, a row with ImpDebeA empty and ImpHaberA 100 is kept.
            Dim dtNA As List(Of DataRow) = (From numer As DataRow In dtExcel Where Not numer.IsNull("FechaApunte") AndAlso Not numer.IsNull("IDCContable") AndAlso (Nz(numer("ImpDebeA"), 0) <> 0 OrElse Nz(numer("ImpHaberA"), 0) <> 0) Select numer).ToList

            ' Rows sharing an NAsiento value form one group, and each group yields one DataApunte.
            Dim lstNA = (From unidades In dtNA Group unidades By Key = unidades("NAsiento") Into Group).ToList
            For Each vv In lstNA
                Dim tipoapunte As Integer = 6

                ' A missing IDTipoApunte becomes -1 through Nz and so, like zero or a negative
                ' value, keeps the default 6; a value of 3 gives type 3.
                If Nz(vv.Group(0)("IDTipoApunte"), -1) > 0 Then
                    tipoapunte = CType(vv.Group(0)("IDTipoApunte"), Integer)
                End If
                ' Only the first row of the group supplies date, account, description and amounts;
                ' the remaining rows contribute centre lines only. An empty description falls back
                ' to the account code.
                Dim reg As New DataApunte(DiarioContableGeneral.mstrEjercicioActual, CDate(vv.Group(0)("FechaApunte")), tipoapunte, CStr(vv.Group(0)("IDCContable")), CStr(Nz(vv.Group(0)("DescApunte"), vv.Group(0)("IDCContable"))), CDbl(Nz(vv.Group(0)("ImpDebeA"), 0)), CDbl(Nz(vv.Group(0)("ImpHaberA"), 0)))

                Asientos.Add(reg)
                If vv.Group.Count >= 1 Then
                    If tieneAnalitica Then
                        For Each Reg1 As DataRow In vv.Group
                            Dim pIDCentroCoste As String = String.Empty
                            Dim pIDCentroGestion As String = String.Empty
                            Dim pImporteAnaliticaA As Double = 0
                            ' Each centre code falls back to the default loaded above when its
                            ' column is absent or blank.
                            If Reg1.Table.Columns.Contains("IDCentroCoste") AndAlso Length(Reg1("IDCentroCoste")) > 0 Then
                                pIDCentroCoste = CStr(Reg1("IDCentroCoste"))
                            Else
                                pIDCentroCoste = mIDCentroCostePred
                            End If
                            If Reg1.Table.Columns.Contains("IDCentroGestion") AndAlso Length(Reg1("IDCentroGestion")) > 0 Then
                                pIDCentroGestion = CStr(Reg1("IDCentroGestion"))
                            Else
                                pIDCentroGestion = mIDCentroGestionPred
                            End If
                            If Reg1.Table.Columns.Contains("ImpAnaliticaA") AndAlso Not IsDBNull(Reg1("ImpAnaliticaA")) Then
                                pImporteAnaliticaA = CDbl(Reg1("ImpAnaliticaA"))
                            End If
                            ' A centre line is kept only if it has at least one centre code and a
                            ' non-zero amount.
                            If (Length(pIDCentroCoste) > 0 OrElse Length(pIDCentroGestion) > 0) AndAlso pImporteAnaliticaA <> 0 Then
                                Dim dataAnalitica As New DataApunteAnalitica(pIDCentroCoste, pIDCentroGestion, pImporteAnaliticaA)
                                reg.AddRegAnalitica(dataAnalitica)
                            End If
                        Next
                    End If
                End If
            Next
            Return Asientos
        End Function

        ''' <summary>
        ''' Builds centre rows for the entry identified by IDApunteProv by running each field
        ''' through DiarioContableCentro business rules. The entry's ImpApunteA supplies the line
        ''' amount and the sign.
        ''' </summary>
        Protected Overridable Function ImportarAnaliticaExcel(ByVal IDApunteProv As Integer, ByVal drApunte As DataRow, ByVal apunteExcel As DataApunte) As Boolean
            If Not apunteExcel.Analitica Is Nothing Then
                Dim oAnalitica As New DiarioContableCentro
                Dim data As New BusinessData
                data("IDMoneda") = mstrMonedaIntA
                data("ImporteLinea") = drApunte("ImpApunteA")
                data("TipoAnalitica") = Business.BusinessEnum.enumtaTipoAnalitica.Analitica
                ' The form's Analitica table is created once and then shared by every imported
                ' entry, with rows distinguished by IDApunte.
                If Me.Analitica Is Nothing Then
                    Me.Analitica = oAnalitica.AddNew()
                End If
                Dim dr As DataRow
                For Each datAnalitica As DataApunteAnalitica In apunteExcel.Analitica
                    dr = Me.Analitica.NewRow
                    dr("IDApunte") = IDApunteProv

                    Dim dFila As New BusinessData(dr)
                    dFila = oAnalitica.ApplyBusinessRule("IDCentroCoste", datAnalitica.IDCentroCoste, dFila, data)
                    dFila = oAnalitica.ApplyBusinessRule("IDCentroGestion", datAnalitica.IDCentroGestion, dFila, data)
                    ' The distribution takes the sign of the entry amount. With ImpApunteA of -50
                    ' and a centre amount of 20, ImporteA becomes -20. When ImpApunteA is zero or
                    ' null, no ImporteA rule is applied.
                    If Nz(drApunte("ImpApunteA"), 0) > 0 Then
                        dFila = oAnalitica.ApplyBusinessRule("ImporteA", datAnalitica.ImporteAnaliticaA, dFila, data)
                    ElseIf Nz(drApunte("ImpApunteA"), 0) < 0 Then
                        dFila = oAnalitica.ApplyBusinessRule("ImporteA", -1 * datAnalitica.ImporteAnaliticaA, dFila, data)
                    End If
                    ' Copies the values that the business rules computed back into the new row
                    ' before it is added to the table.
                    For Each col As DataColumn In Me.Analitica.Columns
                        dr(col.ColumnName) = dFila(col.ColumnName)
                    Next
                    Me.Analitica.Rows.Add(dr.ItemArray)
                Next
            End If

            ' For accounts flagged CuentaAnalitica, centre lines are generated from the chart of
            ' accounts with the default management centre, but only when Analitica has no row with
            ' an empty IDApunteA.
            Dim cuentaAnalitica As Boolean = Nz(drApunte("CuentaAnalitica"), False)
            If cuentaAnalitica Then
                Dim drs As List(Of DataRow) = (From drAnalitica As DataRow In Me.Analitica Where Length(drAnalitica("IDApunteA")) = 0 Select drAnalitica).ToList
                If drs Is Nothing OrElse drs.Count = 0 Then
                    DiarioContableGeneral.NuevaAnaliticaPorPlanContable(drApunte, Me.Analitica, mIDCentroGestionPred)
                End If

            End If

        End Function


        Protected Overridable Function GetFicheroExcel() As String
            If (OpenFileDialog1 Is Nothing) Then
                Me.OpenFileDialog1 = New OpenFileDialog()
            End If
            ' The dialog opens in the application's path each time and offers the two Excel
            ' formats first.
            OpenFileDialog1.InitialDirectory = ExpertisApp.Path()
            Me.OpenFileDialog1.Filter = "Microsoft Excel 97-2003 (*.xls)|*.xls|Microsoft Excel (*.xlsx)|*.xlsx|All Files (*.*)|*.*"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Return OpenFileDialog1.FileName
            Else
                ' An empty string signals a cancelled dialog to GetDatosExcel.
                Return String.Empty
            End If
        End Function

        Protected Overridable Function GetDatosExcel() As DataTable
            Dim filePath As String = Me.GetFicheroExcel
            If Length(filePath) > 0 Then
                Dim stringConnection As String = String.Empty
                Dim fichero As New System.IO.FileInfo(filePath)
                ' The .xls extension uses the Jet provider, while .xlsx uses the ACE provider with
                ' the Excel 12.0 Xml property.
                If fichero.Extension = ".xls" Then
                    stringConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & filePath & ";Extended Properties=Excel 8.0;"
                ElseIf fichero.Extension = ".xlsx" Then
                    ' http://www.connectionstrings.com
                    stringConnection = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filePath & ";Extended Properties=Excel 12.0 Xml;"
                End If
                Dim oCnx As New OleDbConnection(stringConnection)
                Dim oDs As New DataSet
                Try
                    oCnx.Open()
                    ' The workbook must contain a sheet named DiarioContable; the "$" suffix
                    ' addresses that worksheet through OLE DB.
                    Dim oCmd As New OleDbCommand("SELECT * FROM [" & "DiarioContable" & "$]", oCnx)

                    Dim ad As OleDbDataAdapter = New OleDbDataAdapter()
                    ad.SelectCommand = oCmd
                    ad.TableMappings.Clear()
                    ad.Fill(oDs)

                Catch ex As Exception
                    ' Errors are reported to the user instead of being thrown, so the caller sees
                    ' Nothing when no table was filled.
                    ExpertisApp.GenerateMessage("Error al Importar Fichero: {0}", MessageBoxButtons.OK, MessageBoxIcon.Error, ex.Message)
                Finally
                    ' The connection is closed whether or not the fill succeeded.
                    oCnx.Close()
                End Try

                ' Only the first filled table is returned.
                If oDs.Tables.Count > 0 Then
                    Return oDs.Tables(0)
                Else
                    Return Nothing
                End If
            Else 'Si no se ha introducido o localizado el fichero en la ubicación indicada
                ' Returns Nothing when no file was chosen.
                Exit Function
            End If
        End Function
#End Region


    End Class

End Namespace
