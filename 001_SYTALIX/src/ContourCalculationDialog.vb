''' <summary>
''' Percent reads and sets ProgressBar1's value directly, so callers report progress through this
''' property.
''' </summary>
Public Class ContourCalculationDialog

    Public Property Percent() As Integer
        Get
            Return ProgressBar1.Value
        End Get
        Set(value As Integer)
            ProgressBar1.Value = value
        End Set
    End Property

End Class
