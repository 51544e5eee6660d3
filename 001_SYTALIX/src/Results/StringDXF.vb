' Holds one text string together with a point; both are stored as given, and nothing here formats
' the text.
Namespace Results

	<Serializable()>
	Public Class StringDXF
		Inherits Object

		Private myText As String
		Dim myPoint As PointF

		Public Property Text() As String
			Get
				Return myText
			End Get
			Set(ByVal Value As String)
				myText = Value
			End Set
		End Property

		Public Property PointC() As PointF
			Get
				Return myPoint
			End Get
			Set(ByVal Value As PointF)
				myPoint = Value
			End Set
		End Property
	End Class


End Namespace
