''' <summary>
''' Holds a name and a string value set at construction; ToString shows the name and Value returns
''' the string.
''' </summary>
Public Class CmbItem2
    Private _Name As String
    Private _Value As String

    Public Sub New(Name As String, Value As String)
        _Name = Name
        _Value = Value
    End Sub

    Public Overrides Function ToString() As String
        Return _Name
    End Function

    Public Function Value() As String
        Return _Value
    End Function

End Class
