''' <summary>
''' Holds a name, a Long value and a type string, all set by the constructor; ToString shows the
''' name, while Value and Type return the other two.
''' </summary>
Public Class ComboBoxItemWithTypeAndLongValue
    Private _Name As String
    Private _Value As Long
    Private _Type As String

    Public Sub New(Name As String, Value As Long, Type As String)
        _Name = Name
        _Value = Value
        _Type = Type
    End Sub

    Public Overrides Function ToString() As String
        Return _Name
    End Function

    Public Function Value() As Long
        Return _Value
    End Function

    Public Function Type() As String
        Return _Type
    End Function

End Class
