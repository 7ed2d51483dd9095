''' <summary>
''' Keeps an id, name, fixed text, header and message from the constructor; ToString shows the name,
''' Value returns the message, and Friend fields expose the rest within the assembly.
''' </summary>
Public Class CmbSmsItem
    Friend _id As Integer
    Friend _name As String
    Friend _fixed As String
    Friend _header As String
    Friend _message As String

    Public Sub New(id As Integer, name As String, fixed As String, header As String, message As String)
        _id = id
        _name = name
        _fixed = fixed
        _header = header
        _message = message
    End Sub

    Public Overrides Function ToString() As String
        Return _name
    End Function

    Public Function Value() As String
        Return _message
    End Function
End Class
