' Stand-in for BradeTo.D2.DataSetsCDRom.Depuracion.DSTResultadoTest: the typed data set of a rules
' test: one row per rule set (GTC_TP_RESULTADO_CONJUNTOS) and one per rule not passed
' (GTC_TP_RESULTADO_REGRELS; COD_RESULTADO_TEST 1 failed, 0 not evaluable, 2 explained).
Namespace BradeTo.D2.DataSetsCDRom.Depuracion

    Public Class DSTResultadoTest
        Inherits DataSet

        Public Const RelacionConjuntoReglas As String = "FK_CONJUNTOS_REGRELS"

        Private ReadOnly _conjuntos As GTC_TP_RESULTADO_CONJUNTOSDataTable
        Private ReadOnly _regrels As GTC_TP_RESULTADO_REGRELSDataTable

        Public Sub New()
            MyBase.New("DSTResultadoTest")
            _conjuntos = New GTC_TP_RESULTADO_CONJUNTOSDataTable()
            _regrels = New GTC_TP_RESULTADO_REGRELSDataTable()
            Me.Tables.Add(_conjuntos)
            Me.Tables.Add(_regrels)
            Me.Relations.Add(RelacionConjuntoReglas, _conjuntos.ID_CONJUNTOColumn, _regrels.ID_CONJUNTOColumn)
        End Sub

        Public ReadOnly Property GTC_TP_RESULTADO_CONJUNTOS As GTC_TP_RESULTADO_CONJUNTOSDataTable
            Get
                Return _conjuntos
            End Get
        End Property

        Public ReadOnly Property GTC_TP_RESULTADO_REGRELS As GTC_TP_RESULTADO_REGRELSDataTable
            Get
                Return _regrels
            End Get
        End Property

        Public Class GTC_TP_RESULTADO_CONJUNTOSDataTable
            Inherits TypedTableBase(Of GTC_TP_RESULTADO_CONJUNTOSRow)

            Public Sub New()
                MyBase.New()
                Me.TableName = "GTC_TP_RESULTADO_CONJUNTOS"
                Me.Columns.Add("ID_CONJUNTO", GetType(Decimal))
                Me.Columns.Add("COD_CONJUNTO", GetType(String))
                Me.Columns.Add("ES_DE_REGLAS", GetType(Boolean))
                Me.Columns.Add("ES_OBLIGATORIO", GetType(Boolean))
                Me.Columns.Add("REGLAS_INCUMPLIDAS", GetType(Integer))
                Me.Columns.Add("ORDEN", GetType(Integer))
                Me.PrimaryKey = New DataColumn() {Me.Columns("ID_CONJUNTO")}
            End Sub

            Public ReadOnly Property ID_CONJUNTOColumn As DataColumn
                Get
                    Return Me.Columns("ID_CONJUNTO")
                End Get
            End Property
            Public ReadOnly Property COD_CONJUNTOColumn As DataColumn
                Get
                    Return Me.Columns("COD_CONJUNTO")
                End Get
            End Property
            Public ReadOnly Property ES_DE_REGLASColumn As DataColumn
                Get
                    Return Me.Columns("ES_DE_REGLAS")
                End Get
            End Property
            Public ReadOnly Property ES_OBLIGATORIOColumn As DataColumn
                Get
                    Return Me.Columns("ES_OBLIGATORIO")
                End Get
            End Property
            Public ReadOnly Property REGLAS_INCUMPLIDASColumn As DataColumn
                Get
                    Return Me.Columns("REGLAS_INCUMPLIDAS")
                End Get
            End Property
            Public ReadOnly Property ORDENColumn As DataColumn
                Get
                    Return Me.Columns("ORDEN")
                End Get
            End Property

            Public Function NewGTC_TP_RESULTADO_CONJUNTOSRow() As GTC_TP_RESULTADO_CONJUNTOSRow
                Return CType(Me.NewRow(), GTC_TP_RESULTADO_CONJUNTOSRow)
            End Function

            Public Sub AddGTC_TP_RESULTADO_CONJUNTOSRow(ByVal row As GTC_TP_RESULTADO_CONJUNTOSRow)
                Me.Rows.Add(row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New GTC_TP_RESULTADO_CONJUNTOSRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(GTC_TP_RESULTADO_CONJUNTOSRow)
            End Function

            Protected Overrides Function CreateInstance() As DataTable
                Return New GTC_TP_RESULTADO_CONJUNTOSDataTable()
            End Function
        End Class

        Public Class GTC_TP_RESULTADO_REGRELSDataTable
            Inherits TypedTableBase(Of GTC_TP_RESULTADO_REGRELSRow)

            Public Sub New()
                MyBase.New()
                Me.TableName = "GTC_TP_RESULTADO_REGRELS"
                Me.Columns.Add("ID_CONJUNTO", GetType(Decimal))
                Me.Columns.Add("ID_INST_CUEST", GetType(Decimal))
                Me.Columns.Add("ID_REGREL", GetType(Decimal))
                Me.Columns.Add("COD_REGLARELACION", GetType(String))
                Me.Columns.Add("DESC_REGLARELACION", GetType(String))
                Me.Columns.Add("COD_RESULTADO_TEST", GetType(Integer))
                Me.Columns.Add("EXPLICADA", GetType(Boolean))
                Me.Columns.Add("SITU", GetType(String))
                Me.Columns.Add("ORDEN", GetType(Integer))
            End Sub

            Public ReadOnly Property ID_CONJUNTOColumn As DataColumn
                Get
                    Return Me.Columns("ID_CONJUNTO")
                End Get
            End Property
            Public ReadOnly Property ID_INST_CUESTColumn As DataColumn
                Get
                    Return Me.Columns("ID_INST_CUEST")
                End Get
            End Property
            Public ReadOnly Property ID_REGRELColumn As DataColumn
                Get
                    Return Me.Columns("ID_REGREL")
                End Get
            End Property
            Public ReadOnly Property COD_REGLARELACIONColumn As DataColumn
                Get
                    Return Me.Columns("COD_REGLARELACION")
                End Get
            End Property
            Public ReadOnly Property DESC_REGLARELACIONColumn As DataColumn
                Get
                    Return Me.Columns("DESC_REGLARELACION")
                End Get
            End Property
            Public ReadOnly Property COD_RESULTADO_TESTColumn As DataColumn
                Get
                    Return Me.Columns("COD_RESULTADO_TEST")
                End Get
            End Property
            Public ReadOnly Property EXPLICADAColumn As DataColumn
                Get
                    Return Me.Columns("EXPLICADA")
                End Get
            End Property
            Public ReadOnly Property SITUColumn As DataColumn
                Get
                    Return Me.Columns("SITU")
                End Get
            End Property
            Public ReadOnly Property ORDENColumn As DataColumn
                Get
                    Return Me.Columns("ORDEN")
                End Get
            End Property

            Public Function NewGTC_TP_RESULTADO_REGRELSRow() As GTC_TP_RESULTADO_REGRELSRow
                Return CType(Me.NewRow(), GTC_TP_RESULTADO_REGRELSRow)
            End Function

            Public Sub AddGTC_TP_RESULTADO_REGRELSRow(ByVal row As GTC_TP_RESULTADO_REGRELSRow)
                Me.Rows.Add(row)
            End Sub

            Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
                Return New GTC_TP_RESULTADO_REGRELSRow(builder)
            End Function

            Protected Overrides Function GetRowType() As Type
                Return GetType(GTC_TP_RESULTADO_REGRELSRow)
            End Function

            Protected Overrides Function CreateInstance() As DataTable
                Return New GTC_TP_RESULTADO_REGRELSDataTable()
            End Function
        End Class

        Public Class GTC_TP_RESULTADO_CONJUNTOSRow
            Inherits DataRow

            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID_CONJUNTO As Decimal
                Get
                    Return CDec(Me("ID_CONJUNTO"))
                End Get
                Set(value As Decimal)
                    Me("ID_CONJUNTO") = value
                End Set
            End Property
            Public Property COD_CONJUNTO As String
                Get
                    Return CStr(Me("COD_CONJUNTO"))
                End Get
                Set(value As String)
                    Me("COD_CONJUNTO") = value
                End Set
            End Property
            Public Property ES_DE_REGLAS As Boolean
                Get
                    Return CBool(Me("ES_DE_REGLAS"))
                End Get
                Set(value As Boolean)
                    Me("ES_DE_REGLAS") = value
                End Set
            End Property
            Public Property ES_OBLIGATORIO As Boolean
                Get
                    Return CBool(Me("ES_OBLIGATORIO"))
                End Get
                Set(value As Boolean)
                    Me("ES_OBLIGATORIO") = value
                End Set
            End Property
            Public Property REGLAS_INCUMPLIDAS As Integer
                Get
                    Return CInt(Me("REGLAS_INCUMPLIDAS"))
                End Get
                Set(value As Integer)
                    Me("REGLAS_INCUMPLIDAS") = value
                End Set
            End Property
            Public Property ORDEN As Integer
                Get
                    Return CInt(Me("ORDEN"))
                End Get
                Set(value As Integer)
                    Me("ORDEN") = value
                End Set
            End Property

            Public Function GetGTC_TP_RESULTADO_REGRELSRows() As GTC_TP_RESULTADO_REGRELSRow()
                Return Me.GetChildRows(RelacionConjuntoReglas).Cast(Of GTC_TP_RESULTADO_REGRELSRow)().ToArray()
            End Function
        End Class

        Public Class GTC_TP_RESULTADO_REGRELSRow
            Inherits DataRow

            Friend Sub New(ByVal builder As DataRowBuilder)
                MyBase.New(builder)
            End Sub

            Public Property ID_CONJUNTO As Decimal
                Get
                    Return CDec(Me("ID_CONJUNTO"))
                End Get
                Set(value As Decimal)
                    Me("ID_CONJUNTO") = value
                End Set
            End Property
            Public Property ID_INST_CUEST As Decimal
                Get
                    Return CDec(Me("ID_INST_CUEST"))
                End Get
                Set(value As Decimal)
                    Me("ID_INST_CUEST") = value
                End Set
            End Property
            Public Property ID_REGREL As Decimal
                Get
                    Return CDec(Me("ID_REGREL"))
                End Get
                Set(value As Decimal)
                    Me("ID_REGREL") = value
                End Set
            End Property
            Public Property COD_REGLARELACION As String
                Get
                    Return CStr(Me("COD_REGLARELACION"))
                End Get
                Set(value As String)
                    Me("COD_REGLARELACION") = value
                End Set
            End Property
            Public Property DESC_REGLARELACION As String
                Get
                    Return CStr(Me("DESC_REGLARELACION"))
                End Get
                Set(value As String)
                    Me("DESC_REGLARELACION") = value
                End Set
            End Property
            Public Property COD_RESULTADO_TEST As Integer
                Get
                    Return CInt(Me("COD_RESULTADO_TEST"))
                End Get
                Set(value As Integer)
                    Me("COD_RESULTADO_TEST") = value
                End Set
            End Property
            Public Property EXPLICADA As Boolean
                Get
                    Return CBool(Me("EXPLICADA"))
                End Get
                Set(value As Boolean)
                    Me("EXPLICADA") = value
                End Set
            End Property
            Public Property SITU As String
                Get
                    Return CStr(Me("SITU"))
                End Get
                Set(value As String)
                    Me("SITU") = value
                End Set
            End Property
            Public Property ORDEN As Integer
                Get
                    Return CInt(Me("ORDEN"))
                End Get
                Set(value As Integer)
                    Me("ORDEN") = value
                End Set
            End Property

            Public ReadOnly Property GTC_TP_RESULTADO_CONJUNTOSRowParent As GTC_TP_RESULTADO_CONJUNTOSRow
                Get
                    Return CType(Me.GetParentRow(RelacionConjuntoReglas), GTC_TP_RESULTADO_CONJUNTOSRow)
                End Get
            End Property
        End Class

    End Class

End Namespace
