' Immutable event data carrying an alert count and a not-checked count, both set once by the
' constructor and exposed only through read-only properties.
Option Compare Text

Friend Class AlertCountersChangedEventArgs
	Inherits EventArgs

	Private m_AlertCount As Integer
	Private m_NotCheckedCount As Integer

	Public Sub New(ByVal alertCount As Integer, ByVal notCheckedCount As Integer)
		Me.m_AlertCount = alertCount
		Me.m_NotCheckedCount = notCheckedCount
	End Sub

	Public ReadOnly Property AlertCount() As Integer
		Get
			Return Me.m_AlertCount
		End Get
	End Property

	Public ReadOnly Property NotCheckedCount() As Integer
		Get
			Return Me.m_NotCheckedCount
		End Get
	End Property

End Class
