''' <summary>
''' Pairs a display name with an integer value set by the constructor; ToString returns only the
''' name, Value gives the number as a string, and ValueProp gives it as an Integer.
''' </summary>
Public Class CmbItem
    Private _Name As String
    Private _Value As Integer

    Public Sub New(Name As String, Value As Integer)
        _Name = Name
        _Value = Value
    End Sub

    Public Overrides Function ToString() As String
        Return _Name
    End Function

    Public Function Value() As String
        Return _Value
    End Function

    Public Property ValueProp As Integer
        Get
            Return _Value
        End Get
        Set(value As Integer)

        End Set
    End Property

    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)

        End Set
    End Property
End Class
